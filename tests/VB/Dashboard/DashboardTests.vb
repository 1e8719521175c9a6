' Each test gets its own copy of data/Company in a GUID-named temp folder, opened by one
' DbRoutines engine in the constructor and closed and deleted in Dispose, so no test sees
' another's writes. Private handlers, controls and fields are reached through reflection and
' called directly. Where a form is shown modally, a WinForms Timer fills it in or closes its
' message boxes. This works because ShowDialog blocks the test thread but still pumps the timer's
' ticks. Workbook writes the xlsx that Import hands to the import form's worker, and
' DashboardWithFile seeds a closing and an activity and fills the default MainForm1 that the
' calendar and tracking tests rely on.
Imports System.ComponentModel
Imports System.Reflection
Imports ClosedXML.Excel
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 009's jobs that run without the back end, on a temporary copy of the sample company
''' (data/Company): the Excel imports of closing files and of address book cards (ImportFiles), the
''' file screen's notes (Model.FileNotes), a tracking activity saved as finished, and the workflow tab's forms:
''' the files grid bound to the tasks, the task keys on a group header row, a failed supervisor view or area
''' load, and the area assignment dialog closed through its Closing handler.
''' </summary>
<Collection("Forms")>
Public Class DashboardTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts from an unchanged copy of
    ''' the sample in a folder of its own.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "dash-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Kept with its trailing backslash because table names are appended straight onto it, e.g.
    ''' dataPath &amp; "TRACKMSTR.DBF" in DashboardWithFile.
    ''' </summary>
    Private ReadOnly dataPath As String = company & "\DATA\"
    ''' <summary>
    ''' One engine is shared by every DAL and form a test creates; it is opened on dataPath in the
    ''' constructor and finished in Dispose before the folder is deleted.
    ''' </summary>
    Private ReadOnly engine As New DbRoutines

    Public Sub New()
        ' The sample sits in data/Company, one folder above the test assembly's folder.
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(DashboardTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' Cutting off the sample prefix keeps each file's relative path, e.g.
            ' <sample>\DATA\X.DBF becomes <company>\DATA\X.DBF.
            Dim target = company & f.Substring(sample.Length)
            ' File.Copy does not create folders, so each target's folder is made first.
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' A false return fails the constructor, so no test runs against a copy the engine could
        ' not open.
        Assert.True(engine.InitializeCodebase(dataPath))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        engine.FinishCodebase()
        ' The recursive delete also removes the workbooks and bad.xlsx that the tests wrote into
        ' the company folder.
        Directory.Delete(company, True)
    End Sub

    ' A workbook of one sheet: the header row, then the rows given.
    Private Function Workbook(header As String(), ParamArray rows As String()()) As String
        ' Every call writes the same import.xlsx over the last one, so a test uses each workbook
        ' before it builds the next.
        Dim file = Path.Combine(company, "import.xlsx")
        Using wb As New XLWorkbook()
            Dim ws = wb.Worksheets.Add("Sheet1")
            For c = 0 To header.Length - 1
                ' ClosedXML cells are 1-based: header(0) goes to A1, header(1) to B1.
                ws.Cell(1, c + 1).Value = header(c)
            Next
            ' Data rows start at sheet row 2, so rows(0) is sheet row 2, which the import reports
            ' as "Row- 1".
            For r = 0 To rows.Length - 1
                For c = 0 To rows(r).Length - 1
                    ' Empty strings are left as truly empty cells rather than written as empty
                    ' text; this is how the blank file-number rows are made.
                    If rows(r)(c) <> "" Then ws.Cell(r + 2, c + 1).Value = rows(r)(c)
                Next
            Next
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    ' Runs the import as its Import button's worker does, on the file last picked in its dialog.
    Private Function Import(type As welviLix.ImportFileType, file As String) As String
        ' A fresh form that is never shown; Using disposes it once the worker has run.
        Using frm As New welviLix.ImportFiles()
            ' The data path, engine and import kind are set on the form's fields before the worker
            ' is called.
            frm.args(2) = dataPath
            frm.dbEngine = engine
            frm.formType = type
            ' OpenFileDialog1 is a non-public property, so it is fetched through reflection and
            ' only its FileName is set; the dialog itself never opens.
            Dim dialog = CType(frm.GetType().GetProperty("OpenFileDialog1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), OpenFileDialog)
            dialog.FileName = file
            ' The worker returns its message log in e.Result, so this same args object is read
            ' after the call.
            Dim e As New DoWorkEventArgs(Nothing)
            ' The DoWork handler is invoked directly with the form as sender, so the import runs
            ' synchronously on the test thread and no BackgroundWorker is started.
            frm.GetType().GetMethod("_importThread_DoWork", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, e})
            Return CStr(e.Result)
        End Using
    End Function

    <Fact>
    Public Sub ImportFilesCreatesEachNewFileWithItsSellerAndReportsBlankAndExistingNumbers()
        ' Eighteen placeholder headers, C0 to C17, one for each column of row.
        Dim header = Enumerable.Range(0, 18).Select(Function(i) "C" & i).ToArray()
        ' Traced through the asserts below: column 6 becomes TRACKNAME, columns 7 to 9 joined with
        ' spaces become BNAMES ("John A Smith"), "$250000.00" becomes SALESPRICE 250000, and
        ' column 11 becomes the seller's city.
        Dim row = {"IMP-1", "$250000.00", "", "4", "12", "Oak Glen", "Smith sale", "John", "A", "Smith", "1 Elm St", "Tampa", "FL", "33601", "", "8135551234", "js@example.com", "N"}
        ' Only column 6 holds text, so the file-number cell is empty and the row is reported
        ' instead of imported.
        Dim blank = {"", "", "", "", "", "", "no number"}
        ' A second import of the same workbook reads it again.
        Dim blankOnly = Workbook(header, blank)
        For i = 1 To 2
            Assert.Contains("File Number is blank.Row- 1", Import(welviLix.ImportFileType.Files, blankOnly))
        Next
        ' The good row comes first, so the blank row is data row 2 and is reported as "Row- 2"
        ' while IMP-1 still imports.
        Dim result = Import(welviLix.ImportFileType.Files, Workbook(header, row, blank))
        Assert.Contains("File IMP-1 imported successfully.", result)
        Assert.Contains("File Number is blank.Row- 2", result)

        ' The closing is read back by file number; DBF fields come back padded, hence the Trim
        ' calls.
        Dim closing = New welteTix.CcMasterDAL(dataPath, engine).GetRecord("IMP-1")
        Assert.Equal("Smith sale", closing.TRACKNAME.Trim())
        Assert.Equal("John A Smith", closing.BNAMES.Trim())
        Assert.Equal(250000D, CDec(closing.SALESPRICE))
        ' The address columns are stored on this separate record for IMP-1, not on the closing;
        ' city column 11 ("Tampa") is checked there.
        Dim seller = New welteTix.BsInfoDAL(dataPath, engine).GetRecord("IMP-1", "S", 1)
        Assert.Equal("Tampa", seller.BSCITY.Trim())

        ' Importing a number that is already in the closings is refused with a message, and the
        ' saved closing is not overwritten.
        Assert.Contains("File IMP-1 already exists. Cannot Import file.", Import(welviLix.ImportFileType.Files, Workbook(header, row)))
    End Sub

    <Fact>
    Public Sub AnImportStoppedByARowSaysSoUnderWhatItDid()
        Dim header = Enumerable.Range(0, 18).Select(Function(i) "C" & i).ToArray()
        ' Row 1 has no file number; row 2 has only two cells, putting "call us" in the price
        ' column, and the test expects the run to stop at that row.
        Dim file = Workbook(header, {"", "", "", "", "", "", "no number"}, {"IMP-2", "call us"})
        ' Unlike Import, this runs the real button, so the BackgroundWorker, its completion and
        ' the message display all take place.
        Using frm As New welviLix.ImportFiles With {.dbEngine = engine, .formType = welviLix.ImportFileType.Files}
            frm.args(2) = dataPath
            ' The form is shown so the click and the worker's completion run on a live form with a
            ' message loop.
            frm.Show()
            CType(Member(frm, "OpenFileDialog1"), OpenFileDialog).FileName = file
            Dim import = CType(Member(frm, "btnimport"), Telerik.WinControls.UI.RadButton)
            import.PerformClick()
            ' The button turning enabled again is taken as the end of the run; the 30-second limit
            ' keeps a hung import from holding up the suite, after which the asserts fail.
            Dim deadline = Now.AddSeconds(30)
            Do Until import.Enabled OrElse Now > deadline
                ' DoEvents lets the worker's completion, which is raised through this thread's
                ' message queue, reach the form.
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
            ' The one text box must hold both the per-row report and the stop notice.
            Dim shown = CType(Member(frm, "txtMessage"), Control).Text
            Assert.Contains("File Number is blank.Row- 1", shown)
            Assert.Contains("Import stopped", shown)
        End Using
    End Sub

    <Fact>
    Public Sub ImportLeavesTheWorkbookClosedWhetherItReadsOrNot()
        ' A readable workbook with a single empty data row, alongside a text file that ClosedXML
        ' cannot open as xlsx.
        Dim good = Workbook({"C0"}, {""})
        Dim bad = Path.Combine(company, "bad.xlsx")
        File.WriteAllText(bad, "not a workbook")
        For Each file In {good, bad}
            ' The result is ignored; only the state of the file afterwards matters.
            Import(welviLix.ImportFileType.Files, file)
            ' An open with FileShare.None throws while any handle on the file is still open, so it
            ' proves the import released the file on both the read and the failed path.
            IO.File.Open(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        Next
    End Sub

    <Fact>
    Public Sub ImportAddressBookPutsCardsInTheCoaHoaGroupAndAReImportUpdatesThem()
        ' The seven columns in order; the second is left empty in every row.
        Dim header = {"Name", "Unused", "Contact", "Address", "Phone", "Fax", "Email"}
        Dim name = "Palm Grove Homeowners Association"
        ' The address cell packs street, city and zip separated by commas, and the phone is
        ' loosely formatted; the asserts expect them split and normalized on the card.
        Dim result = Import(welviLix.ImportFileType.AddressBook, Workbook(header,
            {name, "", "Mary Lee", "12 Main St, Springfield, 62701", "555-123 4567", "12345", "hoa@example.com"}))
        Assert.Contains("Row 1 imported successfully.", result)

        ' The card code is the name's first 20 characters.
        Dim cards As New CALMENO.DAL.DBF.CardsDAL(dataPath, engine)
        ' The code is also upper-cased: "Palm Grove Homeowner" becomes "PALM GROVE HOMEOWNER".
        Dim card = cards.GetRecord("PALM GROVE HOMEOWNER")
        Assert.Equal(name, card.CARDNAME.Trim())
        ' The ten digits of "555-123 4567" come back as "(555) 123-4567".
        Assert.Equal("(555) 123-4567", card.CARDPHONE1.Trim())
        Assert.Equal("12 Main St", card.CARDSTRET1.Trim())
        Assert.Equal("Springfield", card.CARDCITY.Trim())
        Dim group = New welteTix.CardGroupsDAL(dataPath, engine).GetRecord("COA-HOA")
        ' The card's group must be the id of the group whose code is COA-HOA.
        Assert.Equal(CInt(group.crdGrpId), card.CARDGROUP)

        ' The same name yields the same card code, so the second import updates that card rather
        ' than adding a new one.
        Assert.Contains("Row- 1 Exists. Data updated", Import(welviLix.ImportFileType.AddressBook, Workbook(header,
            {name, "", "Ann New", "99 Oak Ave", "", "", ""})))
        ' Assert.Single over the group's cards proves that no duplicate card was made.
        Dim updated = Assert.Single(cards.GetRecord(CInt(group.crdGrpId)))
        ' Contact and street take the new values; the empty phone, fax and e-mail cells are not
        ' checked.
        Assert.Equal({"Ann New", "99 Oak Ave"}, {updated.CARDCONTCT.Trim(), updated.CARDSTRET1.Trim()})
    End Sub

    <Fact>
    Public Sub AddNoteSavesANoteInTheCompanysTextFont()
        ' What the file screen hands the dashboard's note window, with the company's options.
        Dim forms = GetType(welviLix.AddNote).Assembly.GetType("welviLix.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim dashboard = CType(forms.GetType().GetProperty("MainForm1").GetValue(forms), welviLix.MainForm1)
        dashboard.companyOptions = dalreZa.CompanyOptions.GetSettings(company & "/")
        ' The timer plays the user because ShowDialog blocks this thread, while its message loop
        ' still delivers the ticks.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' A copy of OpenForms is walked, since closing a form changes
                                   ' the collection.
                                   For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                       If TypeOf box IsNot welviLix.AddNote Then
                                           box.Close() ' "Notes added successfully", or an error
                                       ElseIf box.Controls.Find("txtNotes", True)(0).Text = "" Then
                                           box.Controls.Find("txtNotes", True)(0).Text = "Survey ordered"
                                           Dim add = CType(box.Controls.Find("btnAdd", True)(0), Button)
                                           box.BeginInvoke(New Action(AddressOf add.PerformClick)) ' outside the tick: its box needs the next ticks
                                       ElseIf Application.OpenForms.Count = 1 Then
                                           box.Close() ' the note was not added
                                       End If
                                   Next
                               End Sub
        ' _fileNo N-1 is the file the note is saved under and read back from below.
        Using note As New welviLix.AddNote With {._fileNo = "N-1", .dataPath = New welteTix.DataPaths(company & "/"), .dbEngine = engine, .BrariZaUser = "ann@example.com"}
            timer.Start()
            note.ShowDialog()
            timer.Stop()
        End Using
        ' There must be exactly one note for N-1, carrying the typed description.
        Dim saved = Assert.Single(New welteTix.FileNotesDAL(dataPath, engine).GetRecord("N-1"))
        Assert.Equal("Survey ordered", saved.NOTEDESC.Trim())
        ' TEXT keeps the note along with its font name, so the company's text font must appear in
        ' it.
        Assert.Contains("Times New Roman", saved.TEXT)
    End Sub

    Private Shared Function Member(owner As Object, name As String) As Object
        ' Public and non-public instance members both match, so designer fields and control
        ' properties are found alike.
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim field = owner.GetType().GetField(name, flags)
        ' A field is tried first, then a property of that name; an unknown name ends in a
        ' NullReferenceException because GetProperty returns Nothing.
        Return If(field IsNot Nothing, field.GetValue(owner), owner.GetType().GetProperty(name, flags).GetValue(owner))
    End Function

    ' A closing file, the activity Title Search (TS), and what MainForm1 holds once it has loaded the
    ' branch (its first operator is the empty one); the dashboard.
    Private Function DashboardWithFile(fileNo As String) As Object
        ' A closing with default field values under fileNo.
        Dim files As New welteTix.CcMasterDAL(dataPath, engine)
        Assert.True(files.AddRecord(files.Initialize_Field_Values(), fileNo))
        ' TRACKMSTR.DBF is opened directly through CodeBase on the engine's Cb, and the record
        ' goes in by the library's append sequence: start, blank, assign fields, append, then
        ' close.
        Dim activities = CodeBase.d4open(engine.Cb, dataPath & "TRACKMSTR.DBF")
        CodeBase.d4appendStart(activities, 0)
        CodeBase.d4blank(activities)
        CodeBase.f4assign(CodeBase.d4field(activities, "TRAKCODE"), "TS")
        CodeBase.f4assign(CodeBase.d4field(activities, "TRAKNAME"), "Title Search")
        CodeBase.d4append(activities)
        CodeBase.d4close(activities)
        ' The default MainForm1 is filled in by reflection, its dataPaths, dbEngine and
        ' branchCurrent fields taking the temp company and the test's engine.
        Dim forms = GetType(welviLix.Calendar).Assembly.GetType("welviLix.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim main = forms.GetType().GetProperty("MainForm1").GetValue(forms)
        main.GetType().GetField("dataPaths").SetValue(main, New welteTix.DataPaths(company & "\"))
        main.GetType().GetField("dbEngine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(main, engine)
        ' A branch whose Files object is empty but not Nothing.
        main.GetType().GetField("branchCurrent").SetValue(main, New dalreZa.Branches.Branch With {.Files = New dalreZa.Branches.BranchFiles})
        CType(Member(main, "operators"), List(Of welteTix.OPERATOR)).Add(New welteTix.OPERATOR With {.operName = ""})
        Return main
    End Function

    <Fact>
    Public Sub AnOpenActivityAddedFromTheCalendarShowsOnItsNeedByDate()
        ' The returned form is not needed here; only the default MainForm1's setup and the seeded
        ' CAL-1 and TS records matter.
        DashboardWithFile("CAL-1")

        Using calendar As New welviLix.Calendar(), answerer As New Timer With {.Interval = 100}
            ' Each tick clicks OK in any new-item type dialog that is open, then fills and saves
            ' any tracking form that is open.
            AddHandler answerer.Tick,
                Sub()
                    For Each dialog In Application.OpenForms.OfType(Of welviLix.SelectNewType)().ToList()
                        CType(Member(dialog, "OkButton"), Telerik.WinControls.UI.RadButton).PerformClick()
                    Next
                    For Each edit In Application.OpenForms.OfType(Of welviLix.TrackingEditForm)().ToList()
                        Member(edit, "FileNumberDropDown").Text = "CAL-1"
                        ' This picks the first activity; the final assert expects it to be TS.
                        CType(Member(edit, "ActivitiesDropDown"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 0
                        ' The need-by date is also the appointment's day, both start and end.
                        CType(Member(edit, "NeedByDatePicker"), Telerik.WinControls.UI.RadDateTimePicker).Value = #12/20/2026#
                        CType(Member(edit, "SaveButton"), Telerik.WinControls.UI.RadButton).PerformClick()
                    Next
                End Sub
            calendar.Show()
            answerer.Start()
            ' A double click on an empty day asks for a new item.
            Dim scheduler = CType(Member(calendar, "RadScheduler1"), Telerik.WinControls.UI.RadScheduler)
            ' The handler is called with a new, empty appointment, as the double click would call
            ' it; the dialogs it opens are answered by the timer.
            calendar.GetType().GetMethod("RadScheduler1_AppointmentEditDialogShowing", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(calendar,
                {scheduler, New Telerik.WinControls.UI.AppointmentEditDialogShowingEventArgs(New Telerik.WinControls.UI.Appointment())})
            ' The save adds exactly one appointment, titled with the file number.
            Dim added = scheduler.Appointments.Single()
            Assert.Equal({"CAL-1", "12/20/2026", "12/20/2026"}, {added.Summary, added.Start.ToString("MM/dd/yyyy"), added.End.ToString("MM/dd/yyyy")})
        End Using
        ' The activity was also stored in tracking for CAL-1 with the code that was picked.
        Assert.Equal("TS", New welteTix.TrackActDAL(dataPath, engine).Get_Field_Values(dataPath, "CAL-1").Single().TACTCODE)
    End Sub

    <Fact>
    Public Sub AnActivitySavedWithAFinishedDateLeavesTheOpenList()
        Dim main = DashboardWithFile("FIN-1")
        Dim tracking As New welteTix.TrackActDAL(dataPath, engine)
        ' An open activity for FIN-1, with a need-by date but no finished date.
        tracking.UpdateRecord(New welteTix.TRACKACT With {.TACTFILENO = "FIN-1", .TACTCODE = "TS", .TACTNAME = "Title Search", .TACTNDDATE = #12/20/2026#}, "FIN-1")
        ' A BindingList, so an activity the edit form removes disappears from this very list.
        Dim open As New BindingList(Of welteTix.TRACKACT)(tracking.Get_Field_Values_Open(dataPath))
        ' Set as MainForm1's trackingAll, so the final Assert.Empty shows that the saved activity
        ' was removed from that list.
        main.GetType().GetField("trackingAll", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(main, open)

        ' The calendar and the dashboard's list edit the open list's own activity.
        Using edit As New welviLix.TrackingEditForm With {.Activity = open.Single()}, user As New Timer With {.Interval = 100}
            ' Set after the first click, so if the dialog is still open on a later tick, the save
            ' is taken to have failed and the dialog is closed.
            Dim saved = False
            AddHandler user.Tick,
                Sub()
                    ' Modal forms other than the edit form are the save's error boxes; closing
                    ' them lets the save return.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f IsNot edit).ToList()
                        box.Close() ' the save's error
                    Next
                    ' Ticks before the dialog is shown, or after it has closed, do nothing.
                    If Not edit.Visible Then Return
                    If saved Then edit.Close() : Return ' the save failed
                    saved = True
                    ' 12/18 comes before the need-by date of 12/20.
                    CType(Member(edit, "FinishedDatePicker"), Telerik.WinControls.UI.RadDateTimePicker).Value = #12/18/2026#
                    Dim save = CType(Member(edit, "SaveButton"), Telerik.WinControls.UI.RadButton)
                    edit.BeginInvoke(New Action(AddressOf save.PerformClick)) ' outside the tick, which closes its error
                End Sub
            user.Start()
            edit.ShowDialog()
            ' A form closed by the tick returns Cancel, so OK shows that the save itself closed
            ' the dialog.
            Assert.Equal(DialogResult.OK, edit.DialogResult)
        End Using
        Assert.Empty(open)
        ' TACTEDDATE holds the date picked as finished, compared by its Date part.
        Assert.Equal(#12/18/2026#, tracking.Get_Field_Values(dataPath, "FIN-1").Single().TACTEDDATE.Value.Date)
    End Sub

    <Fact>
    Public Sub FileNotesAreKeptPerFileAndReadBackByType()
        ' Notes are added under a file number and read back by number, optionally filtered by
        ' type.
        Dim notes As New welviLix.Model.FileNotes(dataPath, engine)
        Assert.True(notes.AddRecord(New welviLix.Model.FILENOTE With {.NOTETYPE = "G", .NOTEDESC = "Survey", .TEXT = "Ordered survey"}, "N-1"))
        Assert.True(notes.AddRecord(New welviLix.Model.FILENOTE With {.NOTETYPE = "E", .NOTEDESC = "Escrow", .TEXT = "Wire in"}, "N-1"))
        ' The result is not checked; this note only has to stay out of N-1's results.
        notes.AddRecord(New welviLix.Model.FILENOTE With {.NOTETYPE = "G", .NOTEDESC = "Other", .TEXT = "Other file"}, "N-2")

        ' N-2's note is not counted.
        Assert.Equal(2, notes.GetRecord("N-1").Count)
        ' Type G leaves out the E note.
        Dim general = notes.GetRecord("N-1", "G")
        Assert.Equal("Ordered survey", Assert.Single(general).TEXT.Trim())

        ' A key stamped 4 March 2026 14:30 reads back as that time also where the day comes first,
        ' in both copies of the notes table class.
        Assert.True(notes.AddRecord(New welviLix.Model.FILENOTE With {.NOTETYPE = "G", .KEY = "20260304143000(ann)", .TEXT = "Keyed"}, "N-3"))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-GB, a short date such as 03/04/2026 means 3 April, so a culture-dependent read
        ' would show up here as the wrong day.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            ' VB date literals are always month first: #3/4/2026# is 4 March.
            Assert.Equal(#3/4/2026 2:30:00 PM#, notes.GetRecord("N-3").Single().CreateDate.Value)
            Assert.Equal(#3/4/2026 2:30:00 PM#, New welteTix.Model.FileNotes(dataPath, engine).GetRecord("N-3").Single().CreateDate.Value)
        Finally
            ' Restored in Finally so the changed culture cannot leak into later tests on this
            ' thread.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub TheWorkflowFilesGridShowsItsOwnColumnsForTheTasksItIsBoundTo()
        Using main As New welviLix.MainForm1
            Dim t = GetType(welviLix.MainForm1)
            t.GetField("userstoArea", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(main, New welviLix.WF.UsersByAreaResponse With {.allUsers = New List(Of String) From {"ann@example.com"}})
            t.GetField("creds", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(main, New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"})
            ' Task 7 and file CC-1001 share ccmasterid 11; the task is given no fileno of its own.
            Dim task As New welviLix.WF.Task With {.TaskID = 7, .ccmasterid = 11, .TaskName = "Order title", .Status = "Yellow"}
            Dim answer As New welviLix.WF.GetTasksAssignedToUserresponse With {.success = True, .tasks = New List(Of welviLix.WF.Task) From {task},
                .tfiles = New List(Of welviLix.WF.files) From {New welviLix.WF.files With {.ccmasterid = 11, .fileno = "CC-1001", .FileStatus = "Green"}}}
            ' The worker's completion is invoked directly with the reply as Result and Nothing as
            ' sender, so no back end is called.
            t.GetMethod("AssignedTasksThread_RunWorkerCompleted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, New RunWorkerCompletedEventArgs(answer, Nothing, False)})

            ' Its CellFormatting reads a FileStatus cell's row as a file: the task rows get no such column.
            Dim grid = CType(t.GetProperty("uxMyAssignedFiles", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), Telerik.WinControls.UI.RadGridView)
            ' These eleven columns in this order, with no FileStatus among them.
            Assert.Equal({"fileno", "propertyAddress", "closingDate", "AreaName", "ignoreTask", "TaskName", "startDate", "needByDate", "completionDate", "Start", "Complete"},
                         grid.Columns.Select(Function(c) c.Name))
            ' The row is bound to the task itself, whose fileno was filled from the file with the
            ' same ccmasterid, 11.
            Assert.Equal("CC-1001", CType(grid.Rows(0).DataBoundItem, welviLix.WF.Task).fileno)
        End Using
    End Sub

    <Fact>
    Public Sub TheTaskKeysOnAGroupHeaderRowDoNothing()
        Using main As New welviLix.MainForm1
            ' One task, so each grouped grid has one group holding one row.
            Dim tasks As New List(Of welviLix.WF.Task) From {New welviLix.WF.Task With {.TaskID = 7, .fileno = "CC-1001", .Grouping = "1.Today"}}
            ' For each grid: its name, the column it is grouped by, and that group's key value.
            For Each view In {("uxMyAssignedTasks", "Grouping", "1.Today"), ("uxMyAssignedFiles", "fileno", "CC-1001")}
                Dim grid = CType(Member(main, view.Item1), Telerik.WinControls.UI.RadGridView)
                grid.DataSource = tasks
                grid.GroupDescriptors.Add(view.Item2, ListSortDirection.Ascending)
                ' The group's header row is current, as a click on it makes it.
                grid.CurrentRow = New Telerik.WinControls.UI.GridViewGroupRowInfo(grid.MasterTemplate.MasterViewInfo, view.Item3, 0)
                ' Each key goes to the grid's own KeyDown handler; the test passes if none of them
                ' throws while a group row is current.
                For Each key In {Keys.E, Keys.C, Keys.S}
                    GetType(welviLix.MainForm1).GetMethod(view.Item1 & "_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {grid, New KeyEventArgs(key)})
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSupervisorViewLoadStopsItsWaitingBar()
        Using main As New welviLix.MainForm1
            ' The bar is started before each failed completion, and the handler has to stop it.
            Dim bar = CType(Member(main, "uxSupervisorWaitingBar"), Telerik.WinControls.UI.RadWaitingBar)
            ' An empty reply (Nothing), and a reply that was no JSON (the worker's error).
            For Each failed In {New RunWorkerCompletedEventArgs(Nothing, Nothing, False),
                                New RunWorkerCompletedEventArgs(Nothing, New Newtonsoft.Json.JsonReaderException("Unexpected character encountered while parsing value: <."), False)}
                bar.StartWaiting()
                Answering(Sub() Invoke(main, "_supervisorViewThread_RunWorkerCompleted", main, failed))
                ' Both the empty result and the error must leave the bar idle.
                Assert.False(bar.IsWaiting)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RefreshingTheBringDownsWhileTheyLoadLetsThatLoadFinish()
        Using main As New welviLix.MainForm1
            ' Holds the worker's DoWork open, so the worker is still busy when the refresh click
            ' arrives.
            Dim loading As New Threading.ManualResetEventSlim
            Dim worker As New BackgroundWorker
            AddHandler worker.DoWork, Sub() loading.Wait()
            ' The form's own bring-down worker is replaced with this busy one.
            SetMember(main, "_BringdownsThread", worker)
            worker.RunWorkerAsync()
            ' The click comes while the worker is busy; the test passes if it neither throws nor
            ' blocks on the held worker.
            Invoke(main, "uxBringdownRefresh_Click", main, EventArgs.Empty)
            ' Releasing the wait lets the worker finish before the form is disposed.
            loading.Set()
        End Using
    End Sub

    <Fact>
    Public Sub AFailedAreaLoadLeavesTheAssignmentDialogOpenAndEmpty()
        Using dialog As New welviLix.WorkflowAdminEdit
            ' The exception that a non-JSON reply raises while it is parsed.
            Dim failed As New RunWorkerCompletedEventArgs(Nothing, New Newtonsoft.Json.JsonReaderException("Unexpected character encountered while parsing value: <."), False)
            Answering(Sub() Invoke(dialog, "_GetAreasThread_RunWorkerCompleted", dialog, failed))
            ' Its default-assignment button has no areas to fill.
            Invoke(dialog, "uxDefAssignment_Click", dialog, EventArgs.Empty)
            ' With no areas loaded, the grid stays unbound.
            Assert.Null(CType(Member(dialog, "rgFileWorkflow"), Telerik.WinControls.UI.RadGridView).DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub TheAreaAssignmentDialogClosesThroughItsClosingHandler()
        Using dialog As New welviLix.WorkflowAdminEdit
            ' Its Load asks the back end for the file's areas; only the way out is tried here.
            RemoveHandler dialog.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), dialog,
                GetType(welviLix.WorkflowAdminEdit).GetMethod("WorkflowAdminEdit_Load", BindingFlags.Instance Or BindingFlags.NonPublic)), EventHandler)
            ' An exception from the Cancel click is kept here and checked after the dialog
            ' returns, rather than being thrown inside the message loop.
            Dim failure As Exception = Nothing
            Using user As New Timer With {.Interval = 50}
                AddHandler user.Tick,
                    Sub()
                        If Not dialog.Visible Then Return
                        ' Stopped first, so the click is made only once.
                        user.Stop()
                        Try
                            CType(GetType(welviLix.WorkflowAdminEdit).GetProperty("btnCancel", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Telerik.WinControls.UI.RadButton).PerformClick()
                        Catch ex As Exception
                            failure = ex
                            ' Hiding a modal form ends ShowDialog, so the test still finishes if
                            ' closing failed.
                            dialog.Hide()
                        End Try
                    End Sub
                user.Start()
                dialog.ShowDialog()
            End Using
            Assert.Null(failure)
            ' Cancelling must leave updateData false.
            Assert.False(dialog.updateData)
        End Using
    End Sub

End Class
