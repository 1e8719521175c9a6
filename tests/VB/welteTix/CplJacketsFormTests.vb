' Each test gets its own temporary copy of the company data, holding one closing file and two
' archive PDFs. It also gets a JSON store served by BackEnd.exe, run under mono on a fixed local
' port, and a separate application domain whose config points the form's REST and SOAP clients at
' that process. Tests reach the form only through FormJob, a cross-domain proxy. Its Open builds
' and shows the form with fixed partner data, its readers and drivers reach controls by
' reflection, and its Idle pumps messages until the form's BackgroundWorkers are done. The outer
' class checks which routes the process answered by reading the lines it writes to standard
' output. Dispose undoes the setup in reverse order: the form and engine, then the domain, the
' process and the temporary folder.
Imports System.ComponentModel
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 010's general CPL and jacket form (CplJackets) for Investors and First National, as
''' ccData.StartCplJackets opens it, on a temporary copy of data/Company and the back end's stand-in
''' (bin/BackEnd.exe on a temp store holding the partners' accounts, the stored credentials and
''' lists). The form runs in an application domain whose config points the BrariZaAPI and TelteNex
''' addresses at the stand-in, as a program's App.config does; message boxes are closed by a timer.
''' </summary>
<Collection("Forms")>
Public Class CplJacketsFormTests
    Implements IDisposable

    ''' <summary>Runs in that domain: opens the form and works it as a user would.</summary>
    Public Class FormJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Opened by Open and closed by Finish. The form and OwnersPolicyNumber share this engine,
        ''' so a DBF read here sees what the form wrote.
        ''' </summary>
        Private engine As DbRoutines
        Private form As welteTix.CplJackets

        ''' <summary>
        ''' Controls are reached as instance properties of the form type, public or not. A name with
        ''' no such property makes GetProperty return Nothing, and GetValue then throws a
        ''' NullReferenceException.
        ''' </summary>
        Private Function Member(name As String) As Object
            Return GetType(welteTix.CplJackets).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
        End Function

        ''' <summary>
        ''' Found by reflection, so every BackgroundWorker field of the form counts, and a new
        ''' worker field is covered without a change here. The result is True while any one of them
        ''' reports IsBusy.
        ''' </summary>
        Private Function Busy() As Boolean
            Return GetType(welteTix.CplJackets).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                Where(Function(f) f.FieldType Is GetType(BackgroundWorker)).Any(Function(f) CType(f.GetValue(form), BackgroundWorker).IsBusy)
        End Function

        ''' <summary>Lets the workers finish and their completions run; message boxes are closed.</summary>
        Private Sub Idle()
            ' The 20-second cap ends the wait for a worker that never completes, so the test fails
            ' on its asserts instead of hanging.
            Dim until = Date.Now.AddSeconds(20)
            Do
                ' Any modal form other than the one under test is taken for a message box and
                ' closed. ToList takes a snapshot because closing a form changes OpenForms while
                ' it is being walked.
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form AndAlso f.Modal).ToList()
                    box.Close()
                Next
                ' RunWorkerCompleted handlers are posted to this thread, so they only run when
                ' messages are pumped here.
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop While Busy() AndAlso Date.Now < until
            ' One more pump lets completions queued after the last Busy check run before the
            ' caller reads the form.
            Application.DoEvents()
        End Sub

        ''' <summary>Called by each test, so that the thread that works the form is the one that made it.</summary>
        ''' <summary>Called by each test, so that the thread that works the form is the one that made it.</summary>
        Public Sub Open(dataPath As String, partner As String)
            ' A new engine for each Open; InitializeCodebase must run on the data path before the
            ' form touches the tables.
            engine = New DbRoutines
            engine.InitializeCodebase(dataPath)
            ' args carries the file number at index 1 and the data path at index 2, which
            ' OwnersPolicyNumber reads back. The first issuing office has a default coverage of
            ' 250000 and the second has none, and there is one settlement provider; the load test
            ' checks these as the drop-downs show them.
            form = New welteTix.CplJackets With {
                .args = {"1001", "CC-1001", dataPath}, .partner = partner, .clientId = 1, .ccMasterId = 1, .dbEngine = engine,
                .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com", .userPassword = "s3cret"},
                .invResponse = New welteTix.InvestorsAuthenticationResponse With {
                    .invTitleAvailableIssuingOfficeList = New List(Of welteTix.TalveRiaAvailableissuingoffice) From {
                        New welteTix.TalveRiaAvailableissuingoffice With {.id = "IO-1", .displayName = "Austin Office", .defaultCPLCoverageAmount = 250000},
                        New welteTix.TalveRiaAvailableissuingoffice With {.id = "IO-2", .displayName = "Dallas Office"}},
                    .lInvTitleSettlementProviderList = New List(Of welteTix.TalveRiaAvailablesettlementprovider) From {
                        New welteTix.TalveRiaAvailablesettlementprovider With {.providerKey = "SP-9", .companyName = "Oak Title", .city = "Austin"}}}}
            ' Show, not ShowDialog, so the call returns and the test can drive the form; Idle then
            ' waits out the workers that loading starts.
            form.Show()
            Idle()
        End Sub

        Public Function Title() As String
            Return form.Text
        End Function

        ''' <summary>
        ''' A Telerik RadItem is not a Control, so both kinds are handled; anything else fails the
        ''' cast with an InvalidCastException.
        ''' </summary>
        Public Function Text(name As String) As String
            Dim c = Member(name)
            Return If(TypeOf c Is Control, CType(c, Control).Text, CType(c, Telerik.WinControls.RadItem).Text)
        End Function

        Public Function Shown(name As String) As Boolean
            Return CType(Member(name), Control).Visible
        End Function

        ''' <summary>
        ''' The display text of each drop-down item, in list order.
        ''' </summary>
        Public Function Items(name As String) As String()
            Return CType(Member(name), RadDropDownList).Items.Select(Function(i) i.Text).ToArray()
        End Function

        ''' <summary>
        ''' One string per grid row, taken from the named column's cell value by CStr.
        ''' </summary>
        Public Function Cells(grid As String, column As String) As String()
            Return CType(Member(grid), RadGridView).Rows.Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
        End Function

        ''' <summary>
        ''' The grid column's own IsVisible, not the visibility of the grid control.
        ''' </summary>
        Public Function ColumnShown(grid As String, column As String) As Boolean
            Return CType(Member(grid), RadGridView).Columns(column).IsVisible
        End Function

        Public Sub Toggle(name As String)
            ' Setting ToggleState to On runs the radio button's change handlers as a user's pick
            ' would; Idle then waits for any worker they start.
            CType(Member(name), RadRadioButton).ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            Idle()
        End Sub

        Public Function OwnersPolicyNumber() As String
            ' Reads the owner's policy record straight from the DBF tables with the job's engine,
            ' not from the form, to confirm that the jacket number was stored.
            Return New welteTix.TiOwnersDAL(form.args(2), engine).GetRecord("CC-1001").POLICYNO
        End Function

        Public Sub Check(name As String, value As Boolean)
            ' Setting Checked runs the check box's handlers; Idle waits for what they start.
            CType(Member(name), RadCheckBox).Checked = value
            Idle()
        End Sub

        Public Sub Click(name As String)
            ' The timer ticks on this thread's message loop, which keeps running inside any modal
            ' box the click opens. Every 100 ms it closes each open form other than the one under
            ' test, so PerformClick can return. Using stops and disposes it only after Idle.
            Using closer As New Timer With {.Interval = 100}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                CType(Member(name), RadButton).PerformClick()
                Idle()
            End Using
        End Sub

        ''' <summary>What the back end files for an order (as the Get CPL click does after the partner's answer).</summary>
        Public Sub AddOrder(number As String)
            Using client As New welteTix.ccLink.TelteNexClient
                ' The client's endpoint comes from the domain's config, so this insert reaches
                ' BackEnd.exe. The number passed becomes the order's policy number, which the
                ' refresh test expects in the grid.
                client.InsertIntoTblCPLJacket("CPL", 1, 1, 0, "Investors", "ann@example.com", number, "Closing Protection Letter", "77")
            End Using
        End Sub

        ''' <summary>Close while Refresh's workers run, then once they are done: whether each closed the form.</summary>
        Public Function CloseWhileRefreshing() As Boolean()
            ' The click starts the refresh workers, and Close follows at once while they are still
            ' busy.
            CType(Member("uxRefreshOrders"), RadButton).PerformClick()
            form.Close()
            ' The form counts as closed if it was disposed or merely hidden.
            Dim whileBusy = form.IsDisposed OrElse Not form.Visible
            Idle()
            ' Second attempt after Idle, when no worker is busy; DoEvents lets the close finish
            ' before its state is read.
            form.Close()
            Application.DoEvents()
            Return {whileBusy, form.IsDisposed OrElse Not form.Visible}
        End Function

        Public Sub Finish()
            ' Null-conditional, so Dispose still works when a test failed before Open set these.
            form?.Dispose()
            engine?.FinishCodebase()
        End Sub
    End Class

    ''' <summary>
    ''' xUnit constructs the class for every test, so each test gets a fresh folder. It ends in a
    ''' slash, so names can be appended directly.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "cplj-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly dataPath As String = root & "Company\DATA\"
    ''' <summary>
    ''' A fixed port. Tests in the Forms collection do not run in parallel with each other, so only
    ''' one BackEnd.exe holds the port at a time.
    ''' </summary>
    Private ReadOnly address As String = "http://127.0.0.1:5241/"
    Private ReadOnly server As Process
    ''' <summary>
    ''' Written from the output-reading thread and read by Requested, so both sides lock it.
    ''' </summary>
    Private ReadOnly requests As New List(Of String)
    Private ReadOnly domain As AppDomain
    Private ReadOnly job As FormJob

    Public Sub New()
        ' bin is the folder of the test assembly; the sample company data sits one level above it.
        Dim bin = Path.GetDirectoryName(GetType(CplJacketsFormTests).Assembly.Location)
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' The substring keeps each path relative to the sample folder, leading separator
            ' included, so the same tree is rebuilt under root.
            Dim target = root & "Company" & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' This engine only seeds the tables. It is closed before the form opens them with its own
        ' engine.
        Dim engine As New DbRoutines
        engine.InitializeCodebase(dataPath)
        Dim files As New welteTix.CcMasterDAL(dataPath, engine)
        Dim closing = files.Initialize_Field_Values()
        With closing
            ' The CPL addressee and the lender each get a name, street, city, state and zip. The
            ' load test expects them joined as name, street, then "city, state zip", depending on
            ' the check box.
            .BNAMES = "Ann Buyer" : .LOANAMOUNT = 200000
            .CPLNAME = "First Bank" : .CPLSTRET1 = "9 CPL Way" : .CPLCITY = "Austin" : .CPLSTATE = "TX" : .CPLZIP = "78701"
            .LENDNAME = "Home Lender" : .LENDSTRET1 = "5 Loan St" : .LENDCITY = "Dallas" : .LENDSTATE = "TX" : .LENDZIP = "75201"
        End With
        Assert.True(files.AddRecord(closing, "CC-1001"))
        Dim owners As New welteTix.TiOwnersDAL(dataPath, engine)
        ' A blank owner's record, so the jacket test has a record to receive the policy number.
        Assert.True(owners.AddRecord(owners.Initialize_Field_Values(), "CC-1001"))
        engine.FinishCodebase()
        ' One CPL_ file and one other; only the CPL_ file is expected among the form's documents.
        Archive("CPL_101.pdf")
        Archive("Survey.pdf")

        Dim store = root & "store/"
        Directory.CreateDirectory(store & "clients")
        Directory.CreateDirectory(store & "files")
        ' Client 1 and file 1, the latter with file number CC-1001, match the clientId and
        ' ccMasterId that Open gives the form.
        File.WriteAllText(store & "clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"" }")
        File.WriteAllText(store & "files/1.json", "{ ""CCMaster"": { ""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""CC-1001"" } }")
        ' The partners' accounts, the credentials the suite stored for them, and their lists.
        For Each kind In {"collabcredentials", "partneraccounts", "partnerlists"}
            Directory.CreateDirectory(store & kind)
        Next
        For Each partner In {"Investors", "FirstNational"}
            ' One credentials record and one account record for each partner, each named after the
            ' partner.
            File.WriteAllText($"{store}collabcredentials/{partner}.json", $"{{ ""CollabCredentialsID"": ""{partner}"", ""ClientID"": 1, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""{partner}"", ""CollabUserName"": ""ann"", ""CollabPassword"": ""pw"" }}")
            File.WriteAllText($"{store}partneraccounts/{partner}.json", $"{{ ""Partner"": ""{partner}"", ""UserName"": ""ann"", ""Password"": ""pw"" }}")
        Next
        ' The one product the load test expects in the Investors products drop-down.
        File.WriteAllText(store & "partnerlists/investors.json", "{ ""Partner"": ""Investors"", ""List"": ""GetListOfProducts"", ""Items"": { ""lInvTitleGetproductsList"": [ { ""productId"": 3, ""productName"": ""CPL - Lender"" } ] } }")
        ' Each entry pairs a Name that says what it holds with a Value. The jacket test expects
        ' only the policy type's name, not its code, in the drop-down.
        File.WriteAllText(store & "partnerlists/firstnational.json", "{ ""Partner"": ""FirstNational"", ""List"": ""getFNTIPreRequisites"", ""Items"":" &
            " { ""BranchOfficeCodeList"": [ { ""BranchOfficeName"": ""BranchOfficeCode"", ""BranchOfficeValue"": ""01"" }, { ""BranchOfficeName"": ""BranchOfficeName"", ""BranchOfficeValue"": ""Austin"" } ]," &
            " ""PolicyTypeCodeList"": [ { ""PolicyTypeName"": ""PolicyTypeCode"", ""PolicyTypeValue"": ""OW"" }, { ""PolicyTypeName"": ""PolicyTypeName"", ""PolicyTypeValue"": ""Owner Policy"" } ] } }")
        ' The store folder and the address are passed as arguments. Shell execution must be off
        ' for standard output to be redirected.
        server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Its first line says it listens; each later line is a request it answered.
        Dim listening As New Threading.ManualResetEventSlim
        ' Nothing marks the end of the stream. The first line of any kind sets the event, and
        ' every line is kept.
        AddHandler server.OutputDataReceived, Sub(s, e)
                                                  If e.Data Is Nothing Then Return
                                                  SyncLock requests : requests.Add(e.Data) : End SyncLock
                                                  listening.Set()
                                              End Sub
        server.BeginOutputReadLine()
        ' A process that writes nothing within 20 seconds is killed rather than left running after
        ' the failed setup.
        If Not listening.Wait(20000) Then server.Kill()
        Assert.False(server.HasExited)

        Dim config = root & "job.config"
        ' The app setting gives the REST base address, with api/ appended. The WCF client endpoint
        ' binds the TelteNex contract to the same process, so both clients in the new domain reach
        ' BackEnd.exe.
        File.WriteAllText(config, $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{address}api/"" /></appSettings>
            <system.serviceModel><client><endpoint address=""{address}TelteNex.svc"" binding=""basicHttpBinding"" contract=""ccLink.ITelteNex"" name=""BasicHttpBinding_ITelteNex"" /></client></system.serviceModel></configuration>")
        ' ApplicationBase is bin, so the new domain loads the same assemblies; ConfigurationFile
        ' makes job.config that domain's application config.
        domain = AppDomain.CreateDomain("CplJackets", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
        ' FormJob derives from MarshalByRefObject, so this returns a proxy. Every call runs in the
        ' new domain and passes back only strings, string arrays and Booleans.
        job = CType(domain.CreateInstanceAndUnwrap(GetType(FormJob).Assembly.FullName, GetType(FormJob).FullName), FormJob)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Finish runs inside the domain before it is unloaded, so the form and the DBF tables are
        ' released first.
        job.Finish()
        AppDomain.Unload(domain)
        ' The process is killed and awaited so that it lets go of the store's files before the
        ' folder is deleted.
        server.Kill()
        server.WaitForExit()
        ' Deleted recursively and last, once nothing holds files inside it.
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' The folder is named by the file number, so the form finds these as the file's documents.
    ''' Each file's content is just its own name.
    ''' </summary>
    Private Sub Archive(name As String)
        Directory.CreateDirectory(root & "Company/DATA/ARCHIVE DOCUMENTS/CC-1001")
        File.WriteAllText(root & "Company/DATA/ARCHIVE DOCUMENTS/CC-1001/" & name, name)
    End Sub

    ''' <summary>Whether the stand-in logged the request (its output comes a little after its answer).</summary>
    Private Function Requested(route As String) As Boolean
        ' Up to five seconds, because the process logs a request a little after answering it.
        Dim until = Date.Now.AddSeconds(5)
        Do
            SyncLock requests
                ' A substring match against every logged line, the listening line included.
                If requests.Any(Function(r) r.Contains(route)) Then Return True
            End SyncLock
            Threading.Thread.Sleep(50)
        Loop While Date.Now < until
        Return False
    End Function

    <Fact>
    Public Sub LoadShowsInvestorsOptionsTheFilesAddressesAndItsCplDocuments()
        job.Open(dataPath, "Investors")
        ' The title ends with the file number from args(1).
        Assert.Equal("Services Gateway - CPLs & Jackets - CC-1001", job.Title())
        Assert.True(job.Shown("uxInvestorsGroupBox"))
        ' For Investors its own options group is shown and the jacket choice is hidden.
        Assert.False(job.Shown("uxJacketsRadioButton"))
        Assert.True(job.ColumnShown("uxOrdersGridView", "xml"))
        Assert.Equal({"Austin Office", "Dallas Office"}, job.Items("uxIssuingOffice"))
        ' A single provider entry; only its company name is checked, so the rest of the item's
        ' text is not pinned.
        Assert.Equal(1, job.Items("uxSettlementProvider").Length)
        Assert.Contains("Oak Title", job.Items("uxSettlementProvider")(0))
        ' The first office is picked: its products are asked for and its default coverage shown.
        Assert.True(Requested("/api/Client/CPLJacket/Investors/GetListOfProducts"))
        Assert.Equal({"CPL - Lender"}, job.Items("uxProductsInvestors"))
        ' The first office's default coverage of 250000 is shown; only "250" is checked, so its
        ' formatting is not pinned.
        Assert.Contains("250", job.Text("uxCoverageAmountInvestors"))
        ' Unchecked, the box shows the lender; checked, the file's CPL addressee.
        Assert.Equal("Home Lender 5 Loan St Dallas, TX 75201", job.Text("uxInvestorCPLAddress"))
        job.Check("uxInvestorUseCPL", True)
        Assert.Equal("First Bank 9 CPL Way Austin, TX 78701", job.Text("uxInvestorCPLAddress"))
        ' The archive's CPL_ PDFs are the documents; the orders come from the back end.
        Assert.Equal({"CPL_101.pdf"}, job.Cells("uxDocumentsGridView", "DocumentName"))
        Assert.Equal({"CPL"}, job.Cells("uxDocumentsGridView", "DocType"))
        Assert.True(Requested("SOAP GetCPLsByUnderwriterAndCCMasterID"))
    End Sub

    <Fact>
    Public Sub GetCplOrdersFromInvestorsAndFilesTheLetterAndItsOrder()
        job.Open(dataPath, "Investors")
        ' Click's timer closes the boxes the order shows, so the click can complete.
        job.Click("uxGetCplJacket")
        Assert.True(Requested("/api/Client/CPLJacket/Investors/CreateProduct"))
        ' The partner's number names the order row and the letter filed in the archive.
        Dim number = Assert.Single(job.Cells("uxOrdersGridView", "PolicyNumber"))
        Assert.Contains($"CPL_{number}.pdf", job.Cells("uxDocumentsGridView", "DocumentName"))
        ' The letter must exist on disk in the file's archive folder, not only as a grid row.
        Assert.True(File.Exists($"{root}Company/DATA/ARCHIVE DOCUMENTS/CC-1001/CPL_{number}.pdf"))
    End Sub

    <Fact>
    Public Sub GetPolicyJacketOrdersFromFirstNationalAndPutsItsNumberOnTheOwnersPolicy()
        job.Open(dataPath, "FirstNational")
        ' Switching to jackets loads First National's policy types from the store.
        job.Toggle("uxJacketsRadioButton")
        Assert.Equal({"Owner Policy"}, job.Items("uxCplPolicyTypesFirstNationalDropDown"))
        job.Click("uxGetCplJacket")
        Assert.True(Requested("/api/Client/CPLJacket/FirstNational/FNTIGetJacket"))
        Dim number = Assert.Single(job.Cells("uxOrdersGridView", "PolicyNumber"))
        Assert.Contains($"Jacket_{number}.pdf", job.Cells("uxDocumentsGridView", "DocumentName"))
        ' The jacket number read back from the owner's DBF record must equal the order's number.
        Assert.Equal(number, job.OwnersPolicyNumber())
    End Sub

    <Fact>
    Public Sub RefreshListsTheOrdersAndDocumentsAddedSinceLoad()
        job.Open(dataPath, "Investors")
        ' The store holds no orders at load, so the grid starts empty.
        Assert.Empty(job.Cells("uxOrdersGridView", "PolicyNumber"))
        job.AddOrder("INV-555")
        Archive("CPL_555.pdf")
        job.Click("uxRefreshOrders")
        Assert.Equal({"INV-555"}, job.Cells("uxOrdersGridView", "PolicyNumber"))
        ' Sorted because the test does not fix the grid's row order.
        Assert.Equal({"CPL_101.pdf", "CPL_555.pdf"}, job.Cells("uxDocumentsGridView", "DocumentName").OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub ClosingWaitsForTheListsToLoad()
        job.Open(dataPath, "Investors")
        ' False means the first Close, made while the refresh workers ran, left the form open;
        ' True means the later one closed it.
        Assert.Equal({False, True}, job.CloseWhileRefreshing())
    End Sub

End Class
