' Tests the closing-file form's search and credentials check by reaching its private members
' through reflection, against a fresh copy of the sample company. The constructor copies the
' sample tree to a unique temp folder and adds three closing files and one property through its
' own engine. It finishes that engine, then points the already-built form's dataPath field at the
' copy before any test runs. Tests read controls with Member, set fields with SetField and call
' private methods with Run. Dispose finishes the form's own dbEngine before deleting the folder,
' so no table stays open under it.
Imports System.Reflection
Imports ccCplJackets
Imports Telerik.WinControls.UI
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 008's file search on a temporary copy of the sample company (data/Company): CplJacketsForm lists
''' the closing files whose number starts with the typed text and shows the current one's details;
''' its credentials check decides whether the form is enabled. Opening a file's page against the back
''' end's stand-in is CplJacketsTabTests.
''' </summary>
<Collection("Forms")>
Public Class CplJacketsTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in the folder name gives each test instance its own copy, so repeated or overlapping
    ''' runs do not share data files.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "cpl-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initialisers run before the constructor body, so the form exists before the copy does
    ''' and can only be redirected afterwards through SetField.
    ''' </summary>
    Private ReadOnly form As New CplJacketsForm()

    Public Sub New()
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(CplJacketsTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' Substring keeps the part below the sample root with its leading separator, so the
            ' copy mirrors the sample tree under company, which has no trailing separator.
            Dim target = company & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim dataPath = company & "\DATA\"
        ' This engine is separate from the form's and is finished once the records are added, so
        ' its handles are released before the form opens the same tables.
        Dim engine As New DbRoutines
        Assert.True(engine.InitializeCodebase(dataPath))
        Dim files As New welteTix.CcMasterDAL(dataPath, engine)
        Dim first = files.Initialize_Field_Values()
        ' CC-1001 gets every detail the info label checks. CC-1002 gets only underwriter parts and
        ' CC-2001 gets nothing, so the search must drop 2001 and the label must drop empty
        ' details.
        With first
            .TRACKNAME = "Oak Sale" : .BNAMES = "Ann Buyer" : .SNAMES = "Sam Seller"
            .UWCODE = "U1" : .UWSTUSE = "TX" : .UWAREA = "A" : .SALESPRICE = 250000D
        End With
        Assert.True(files.AddRecord(first, "CC-1001"))
        Dim second = files.Initialize_Field_Values()
        ' An area is set but no state, and the test expects the label to show the code alone as
        ' "U2".
        second.UWCODE = "U2" : second.UWAREA = "B"
        Assert.True(files.AddRecord(second, "CC-1002"))
        Assert.True(files.AddRecord(files.Initialize_Field_Values(), "CC-2001"))
        Dim props As New welteTix.PropertyDAL(dataPath, engine)
        Dim prop = props.Initialize_Field_Values()
        ' Only CC-1001 has a property, which the label joins as street, city, state, then two
        ' spaces and the zip.
        prop.PROPSTREET = "1 Main St" : prop.PROPCITY = "Austin" : prop.PROPSTATE = "TX" : prop.PROPZIP = "78701"
        Assert.True(props.AddRecord(prop, "CC-1001"))
        engine.FinishCodebase()
        ' The form was built before this copy existed, so its private dataPath is overwritten
        ' here; the search relies on reading it when it runs.
        SetField("dataPath", dataPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form's own engine is finished first so no table under the folder is left open when
        ' the folder is deleted.
        CType(GetField("dbEngine"), DbRoutines).FinishCodebase()
        form.Dispose()
        Directory.Delete(company, True)
    End Sub

    ''' <summary>
    ''' GetProperty returns Nothing for an unknown name, so a renamed control surfaces here as a
    ''' NullReferenceException rather than a clear failure.
    ''' </summary>
    Private Function Member(name As String) As Object
        Return GetType(CplJacketsForm).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    Private Function GetField(name As String) As Object
        Return GetType(CplJacketsForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    Private Sub SetField(name As String, value As Object)
        GetType(CplJacketsForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, value)
    End Sub

    ''' <summary>
    ''' Invokes a parameterless non-public method; anything it throws arrives wrapped in a
    ''' TargetInvocationException.
    ''' </summary>
    Private Function Run(name As String) As Object
        Return GetType(CplJacketsForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
    End Function

    <Fact>
    Public Sub SearchListsTheFilesStartingWithTheTypedNumberAndShowsTheCurrentFilesDetails()
        Dim fileBox = CType(Member("RadDropDownList1"), RadDropDownList)
        Dim grid = CType(Member("uxFilesGridView"), RadGridView)
        Dim info = CType(Member("uxFileInfoLabel"), RadLabel)
        ' Lower-case "cc-1" lists CC-1001 and CC-1002 but not CC-2001, so the match is a
        ' case-insensitive prefix.
        fileBox.Text = "cc-1"
        Run("SearchFiles")
        Assert.Equal({"CC-1001", "CC-1002"}, grid.Rows.Select(Function(r) CStr(r.Cells(0).Value)))

        ' The current file's number goes to the box; its details each show only where they have a value.
        Assert.Equal("CC-1001", fileBox.Text)
        Assert.Contains("CC-1001 - Oak Sale</strong>", info.Text)
        Assert.Contains("Buyers: </strong>Ann Buyer<", info.Text)
        Assert.Contains("Underwriter: </strong>U1 - TX - A<", info.Text)
        Assert.Contains("Property: </strong>1 Main St, Austin, TX  78701<", info.Text)
        Assert.Contains("Sales Price: </strong>" & 250000.0.ToString("C2"), info.Text)
        Assert.DoesNotContain("Loan Amount", info.Text)
        ' Only the current row changes here, with no new search, yet the box and label follow it.
        grid.CurrentRow = grid.Rows(1)
        Assert.Equal("CC-1002", fileBox.Text)
        Assert.Contains("Underwriter: </strong>U2<", info.Text)
        For Each absent In {"Buyers", "Sellers", "Property", "Sales Price"}
            Assert.DoesNotContain(absent, info.Text)
        Next

        ' A blank box leaves the list as it is.
        fileBox.Text = "  "
        Run("SearchFiles")
        Assert.Equal(2, grid.Rows.Count)
    End Sub

    <Fact>
    Public Sub TheFormIsUsableOnlyWithAUserNameAndPassword()
        Dim status = CType(Member("uxMessagesStatusPanel"), Telerik.WinControls.UI.RadLabelElement)
        Dim user = CType(Member("uxUserNameLabel"), Telerik.WinControls.UI.RadLabelElement)
        ' Each case is written straight into the private creds field. The name is checked before
        ' the password, and each failure's text goes to the status panel.
        SetField("creds", New welteTix.Models.Credentials.LinkCredentials With {.userName = "", .userPassword = "pw"})
        Assert.False(CBool(Run("ValidateRequirements")))
        Assert.Equal("User Name can not be blank.", status.Text)
        SetField("creds", New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann", .userPassword = ""})
        Assert.False(CBool(Run("ValidateRequirements")))
        ' The user label already shows the name when the password check fails, so it is set before
        ' the password is checked.
        Assert.Equal({"Password can not be blank.", "User: ann"}, {status.Text, user.Text})
        SetField("creds", New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann", .userPassword = "pw"})
        Assert.True(CBool(Run("ValidateRequirements")))
    End Sub
End Class
