' Builds two small ENDORSEMNT tables in a per-test temporary tree, drives MainForm through
' reflection and checks what its merge leaves in the client table. MakeTable copies the sample
' company's options and empty table, appends rows through CodeBase calls and returns the DATA
' folder. LoadSide reads that folder back through EndorsementDAL and sets the form's private
' record field, its path box and its three drop-down lists. One DbRoutines instance is shared by
' table building, the form and the read-back DALs. Each test builds its tables before making the
' form, loads the standard side before the client side, and reads the client table again after the
' form is disposed.
Imports System.Reflection
Imports CALMENO.DAL.DBF
Imports ccEndorsementMatch

''' <summary>
''' 017's Start Merge on two small ENDORSEMNT tables made here through the CodeBase stand-in: the
''' standard and client tables are loaded into MainForm as its Browse buttons load them, the code,
''' state and area are picked in its drop-down lists, and the merge runs as the button runs it.
''' </summary>
<Collection("Forms")>
Public Class EndorsementMatchTests
    Implements IDisposable

    ''' <summary>
    ''' The GUID in N form is 32 hex digits without hyphens; xUnit makes a new instance for each
    ''' test, so no two tests share table files.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "em-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly engine As New DbRoutines

    ''' <summary>
    ''' xUnit calls this after each test; the engine is finished before the tree that holds its
    ''' tables is deleted recursively.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        engine.FinishCodebase()
        Directory.Delete(root, True)
    End Sub

    ''' <summary>A company folder (copies of data/Company's Options.xml and empty ENDORSEMNT) whose table holds rows of code, state, area, name.</summary>
    Private Function MakeTable(company As String, ParamArray rows As String()()) As String
        ' The sample sits one level above the test assembly's folder, under data/Company.
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(EndorsementMatchTests).Assembly.Location), "..", "data", "Company")
        Directory.CreateDirectory(Path.Combine(root, company, "DATA"))
        ' File.Copy does not overwrite, so each company name can be made only once per test; the
        ' DBF and its CDX go into DATA together.
        For Each name In {"Options.xml", "DATA/ENDORSEMNT.DBF", "DATA/ENDORSEMNT.CDX"}
            File.Copy(Path.Combine(sample, name), Path.Combine(root, company, name))
        Next
        ' The trailing backslash matters: the table path below is built by appending the file name
        ' straight to this folder.
        Dim folder = Path.Combine(root, company) & "\DATA\"
        ' While engine.Cb is 0, the first table made initializes the engine with its own folder;
        ' later tables are opened by full path through the same engine.
        If engine.Cb = 0 Then engine.InitializeCodebase(folder)
        Dim table = CodeBase.d4open(engine.Cb, folder & "ENDORSEMNT.DBF")
        ' Row i gets ID i + 1, so IDs follow the argument order: the third row passed gets ID 3.
        For i = 0 To rows.Length - 1
            CodeBase.d4appendStart(table, 0)
            ' Blanking the new record leaves each field not assigned below, such as RNDFACTOR,
            ' empty; the tests read those rows back with RNDFACTOR 0.00.
            CodeBase.d4blank(table)
            CodeBase.f4assignDouble(CodeBase.d4field(table, "ID"), i + 1)
            ' Each field name is paired with its index, so a row array must give code, state, area
            ' and name in that order: {"FNT", "CA", "SF", "ALTA 8.1"} sets UWCODE to FNT and NAME
            ' to ALTA 8.1.
            For Each field In {"UWCODE", "STATE", "AREA", "NAME"}.Select(Function(name, n) (name, n))
                CodeBase.f4assign(CodeBase.d4field(table, field.name), rows(i)(field.n))
            Next
            CodeBase.d4append(table)
        Next
        CodeBase.d4close(table)
        Return folder
    End Function

    Private Shared Function Member(form As MainForm, name As String) As Object
        ' Reads a non-public instance property by name; for an unknown name GetProperty returns
        ' Nothing and the GetValue call then throws.
        Return GetType(MainForm).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    Private Shared Sub SetField(form As MainForm, name As String, value As Object)
        GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, value)
    End Sub

    ''' <summary>Loads one side's records and picks its code, state and area in the form's lists.</summary>
    Private Sub LoadSide(form As MainForm, side As String, folder As String, code As String, state As String, area As String)
        ' Field and control names are built from side: Standard gives standardEnds and
        ' uxStandardPath, Client gives clientEnds and uxClientPath.
        Dim ends = New ccEndorsementMatch.EndorsementDAL(folder, engine).GetRecord()
        SetField(form, side.ToLower() & "Ends", ends)
        CType(Member(form, "ux" & side & "Path"), Control).Text = folder
        Dim codes = CType(Member(form, "ux" & side & "Codes"), Telerik.WinControls.UI.RadDropDownList)
        ' Display and value members are set before DataSource so the list binds on UWCODE, and
        ' SelectedValue comes last so it can find the code among the bound rows.
        codes.DisplayMember = "UWCODE"
        codes.ValueMember = "UWCODE"
        codes.DataSource = ends
        codes.SelectedValue = code
        CType(Member(form, "ux" & side & "States"), Telerik.WinControls.UI.RadDropDownList).SelectedValue = state
        CType(Member(form, "ux" & side & "Areas"), Telerik.WinControls.UI.RadDropDownList).SelectedValue = area
    End Sub

    <Fact>
    Public Sub MergeMarksMatchesCopiesMissingOnesAndLeavesOtherUnderwritersAlone()
        Dim standard = MakeTable("std", {"FNT", "CA", "LA", "ALTA 4"}, {"FNT", "CA", "LA", "ALTA 9"}, {"FNT", "CA", "SF", "ALTA 8.1"})
        Dim client = MakeTable("cli", {"100", "CA", "LA", "ALTA 4"}, {"200", "CA", "LA", "ALTA 9"}, {"100", "CA", "SF", "ALTA 8.1"})

        Using form As New MainForm
            ' The engine goes in before either side is loaded, so the merge works through the same
            ' engine that built the tables.
            SetField(form, "dbEngine", engine)
            LoadSide(form, "Standard", standard, "FNT", "CA", "LA")
            LoadSide(form, "Client", client, "100", "CA", "LA")
            ' The merge ends with a message box; this timer closes it.
            Using closer As New Timer With {.Interval = 100}
                ' Each 100 ms tick closes every open form except the main one; the timer keeps
                ' ticking on this thread while the message box runs its own message loop.
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                ' The private click handler is called directly with no sender, and returns only
                ' once the message box has been closed.
                GetType(MainForm).GetMethod("uxStart_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
            End Using
        End Using

        Dim rows = New ccEndorsementMatch.EndorsementDAL(client, engine).GetRecord().Select(Function(r) $"{r.ID} {r.UWCODE} {r.STATE} {r.AREA} {r.NAME} {r.RNDFACTOR}").ToList()
        ' Standard FNT/CA/LA holds ALTA 4 and ALTA 9. Client code 100 in CA/LA already has ALTA 4
        ' (ID 1), which is marked -1.00; ALTA 9 is missing there, so it is added as ID 4 at -1.00.
        ' ID 3 (area SF) and ID 2 (code 200) lie outside the picked code, state and area and keep
        ' 0.00.
        Assert.Equal({"1 100 CA LA ALTA 4 -1.00", "4 100 CA LA ALTA 9 -1.00", "3 100 CA SF ALTA 8.1 0.00", "2 200 CA LA ALTA 9 0.00"}, rows)
    End Sub

    <Fact>
    Public Sub MergingIntoASecondClientCodeCopiesTheMissingOnesThereToo()
        Dim standard = MakeTable("std", {"FNT", "CA", "LA", "ALTA 4"}, {"FNT", "CA", "LA", "ALTA 9"})
        Dim client = MakeTable("cli", {"100", "CA", "LA", "ALTA 4"}, {"200", "CA", "LA", "ALTA 4"})

        Using form As New MainForm
            SetField(form, "dbEngine", engine)
            LoadSide(form, "Standard", standard, "FNT", "CA", "LA")
            LoadSide(form, "Client", client, "100", "CA", "LA")
            ' Each merge ends with a message box, which is closed.
            Answering(Sub() Invoke(form, "uxStart_Click", Nothing, EventArgs.Empty))
            ' Then the same standard records go to the client's other code.
            For Each pick In {("Codes", "200"), ("States", "CA"), ("Areas", "LA")}
                CType(Member(form, "uxClient" & pick.Item1), Telerik.WinControls.UI.RadDropDownList).SelectedValue = pick.Item2
            Next
            Answering(Sub() Invoke(form, "uxStart_Click", Nothing, EventArgs.Empty))
        End Using

        ' The rows are sorted as text, so the check does not depend on the IDs the copied rows
        ' get.
        Dim rows = New ccEndorsementMatch.EndorsementDAL(client, engine).GetRecord().Select(Function(r) $"{r.UWCODE} {r.NAME} {r.RNDFACTOR}").OrderBy(Function(r) r).ToList()
        ' Each client code started with ALTA 4 only; after its merge, ALTA 4 is marked and ALTA 9
        ' is copied, which gives four rows, all at -1.00.
        Assert.Equal({"100 ALTA 4 -1.00", "100 ALTA 9 -1.00", "200 ALTA 4 -1.00", "200 ALTA 9 -1.00"}, rows)
    End Sub

    <Fact>
    Public Sub UpdatingAnIdNoLongerInTheTableLeavesTheOtherRecordsAlone()
        Dim client = MakeTable("cli", {"100", "CA", "LA", "ALTA 4"}, {"100", "CA", "LA", "ALTA 9"})
        Dim dal As New ccEndorsementMatch.EndorsementDAL(client, engine)
        Assert.True(dal.DeleteRecord(1))

        Dim stale As New ccEndorsementMatch.EndorsementDAL.Endorsement With {.ID = 1, .UWCODE = "100", .STATE = "CA", .AREA = "LA", .NAME = "ALTA 4", .RNDFACTOR = -1}
        ' UpdateRecord reports False when the list names an ID that is no longer in the table.
        Assert.False(dal.UpdateRecord(New List(Of ccEndorsementMatch.EndorsementDAL.Endorsement) From {stale}))
        ' The remaining row, ID 2, keeps its name and its blank RNDFACTOR.
        Assert.Equal({"2 ALTA 9 0.00"}, dal.GetRecord().Select(Function(r) $"{r.ID} {r.NAME} {r.RNDFACTOR}"))
    End Sub

End Class
