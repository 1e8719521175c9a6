Imports System.Reflection
Imports CALMENO.DAL.DBF

''' <summary>
''' The services gateway as 009's file screen starts it: ccData.StartProgram(code, args) for a file of
''' a temporary company (under a path in capitals, as the forms upper-case it), with the branch's
''' Closers' Link user in a settings folder that bin/ccAzure.dat points at, against the back end
''' stand-in (bin/BackEnd.exe on a temporary store and a port, 5303 unless given). The program runs in an
''' application domain whose config is 009's App.config pointed at that port. A timer plays the
''' user: each step waits for its form and acts on it; every message box is noted and closed.
''' </summary>
Public NotInheritable Class GatewayRun
    Implements IDisposable

    Public ReadOnly Address As String
    Public ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "gw-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Company As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant() & "/"
    Private ReadOnly bin As String = Path.GetDirectoryName(GetType(GatewayRun).Assembly.Location)
    Private ReadOnly azureFile As String = Path.Combine(bin, "ccAzure.dat")
    Private ReadOnly savedAzureFile As String = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
    Private ReadOnly server As Process

    ''' <summary>The company's DATA folder as 009 passes it (Windows-style).</summary>
    Public ReadOnly Property DataPath As String
        Get
            Return Company.TrimEnd("/"c) & "\DATA\"
        End Get
    End Property

    ''' <summary>A client 1001 with the user ann@example.com, and file fileNo of a property in the state and county;
    ''' with blobPort, the stand-in's GetAzureAccountInfo names the Azurite on that port (see Azurite).</summary>
    Public Sub New(fileNo As String, state As String, county As String, Optional port As Integer = 5303, Optional blobPort As Integer = 0)
        Address = $"http://127.0.0.1:{port}/"
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = Company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim engine As New DbRoutines
        engine.InitializeCodebase(DataPath)
        Dim files As New welteTix.CcMasterDAL(DataPath, engine)
        Dim closing = files.Initialize_Field_Values()
        closing.BNAMES = "Ann Buyer"
        closing.SNAMES = "Sam Seller"
        closing.CLOSEDATE = Today.AddDays(20)
        files.AddRecord(closing, fileNo)
        Dim parties As New welteTix.BsInfoDAL(DataPath, engine)
        For Each party In {({"B", "Ann", "Buyer"}), ({"S", "Sam", "Seller"})}
            Dim person = parties.Initialize_Field_Values()
            person.BSFLAG = party(0)
            person.BSORDER = 1
            person.BSFIRST = party(1)
            person.BSLASTNAME = party(2)
            parties.AddRecord(person, fileNo)
        Next
        Dim properties As New welteTix.PropertyDAL(DataPath, engine)
        Dim lot = properties.Initialize_Field_Values()
        lot.PROPSTREET = "12 Main St"
        lot.PROPCITY = "Clearwater"
        lot.PROPSTATE = state
        lot.PROPCOUNTY = county
        lot.PROPZIP = "33755"
        lot.PROPTYPE = "Single Family"
        properties.AddRecord(lot, fileNo)
        engine.FinishCodebase()

        Dim settings = Store & "/settings/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        File.WriteAllText(azureFile, Store & "/settings/" & Environment.NewLine)
        File.WriteAllText(settings & "Branches.xml",
            $"<Branches><Branch name=""Main""><Path>{Company.TrimEnd("/"c)}\</Path><EmailAddress>ann@example.com</EmailAddress>
              <BrariZaUser>ann@example.com</BrariZaUser><BrariZaPassword>{New welteTix.ccData().Encrypt("s3cret", "ann@example.com")}</BrariZaPassword><Files /></Branch></Branches>")
        File.WriteAllText(settings & "TelteNex.xml", "<TelteNex><MRUCompany>Main</MRUCompany></TelteNex>")
        Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL"" }")
        Put("users/ann.json", "{ ""Email"": ""ann@example.com"", ""Password"": ""s3cret"", ""Active"": true }")
        File.WriteAllText(Store & "/job.config", File.ReadAllText(Path.Combine(bin, "welviLix.exe.config")).Replace("http://127.0.0.1:5080/", Address))
        server = Process.Start(Azurite.BackEnd(bin, Store, Address, blobPort))
        ' Its first line says it listens; the log after it is read away, so that it never waits on a full pipe.
        Assert.NotNull(server.StandardOutput.ReadLine())
        Task.Run(Function() server.StandardOutput.ReadToEnd())
    End Sub

    ''' <summary>Puts a record in the store as a person would (path under the store, JSON text).</summary>
    Public Sub Put(record As String, json As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Store, record)))
        File.WriteAllText(Path.Combine(Store, record), json)
    End Sub

    ''' <summary>Partner credentials kept for ann (as the credentials dialog saves them).</summary>
    Public Sub Credentials(partner As String, Optional apiKey As String = "")
        Dim n = Guid.NewGuid().ToString("N")
        Put($"collabcredentials/{n}.json", $"{{ ""ClientID"": 1, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""{partner}"", ""CollabUserName"": ""ann-{partner}"", ""CollabPassword"": ""pw"", ""APIKey"": ""{apiKey}"" }}")
    End Sub

    ''' <summary>A ZIPCODE record of the company (a county and its FIPS code, as Sytato's form reads it).</summary>
    Public Sub ZipCode(state As String, county As String, fips As String, Optional stateCountyFips As String = "")
        Dim engine As New DbRoutines
        engine.InitializeCodebase(DataPath)
        Call New welteTix.ZipCodeDAL(DataPath, engine).AddRecord(New welteTix.ZIPCODE With {.STATE = state, .COUNTY = county, .COUNTYFIP = fips, .STCNTYFIP = stateCountyFips, .CITY = "Clearwater", .ZIP = "33755"})
        engine.FinishCodebase()
    End Sub

    ''' <summary>The file's lender policy (TILENDER) with its premium.</summary>
    Public Sub LenderPolicy(fileNo As String, premium As Decimal, Optional issued As Date? = Nothing, Optional issueTime As Integer = -1)
        Dim engine As New DbRoutines
        engine.InitializeCodebase(DataPath)
        Dim policies As New welteTix.TiLendersDAL(DataPath, engine)
        Dim policy = policies.Initialize_Field_Values()
        policy.PREMIUM = premium
        policy.ISSUEDATE = issued
        policy.ISSUETIME = issueTime
        policies.AddRecord(policy, fileNo)
        engine.FinishCodebase()
    End Sub

    ''' <summary>The records of a kind in the store.</summary>
    Public Function Records(kind As String) As Newtonsoft.Json.Linq.JObject()
        Dim folder = Path.Combine(Store, kind)
        If Not Directory.Exists(folder) Then Return {}
        Return Directory.GetFiles(folder, "*.json").Select(Function(f) Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(f))).ToArray()
    End Function

    ''' <summary>Runs StartProgram(code) for the file with 009's arguments and the steps; what the job noted.</summary>
    Public Function Start(code As Integer, fileNo As String, ParamArray steps As String()) As String()
        Return InDomain(Function(job) job.Run(code, {"1001", fileNo, DataPath, "Ann Closer", "ann@example.com", "True"}, steps))
    End Function

    ''' <summary>Runs Order Express's orders as 009's file screen opens them (ccData.GetOrderExpressOrders) and the steps.</summary>
    Public Function OrderExpress(fileNo As String, ParamArray steps As String()) As String()
        Return InDomain(Function(job) job.Orders({"1001", fileNo, DataPath}, steps))
    End Function

    ''' <summary>Runs 011's CSC button for the file (ccData.StartCSC with the viewer's values) and the steps.</summary>
    Public Function Csc(fileNo As String, ParamArray steps As String()) As String()
        Return InDomain(Function(job) job.Csc({"1001", fileNo, DataPath, Nothing}, steps))
    End Function

    ''' <summary>Runs a ccData job that 009's file screen starts for the file (ShowDocuSign, GetBuyerSeller) and the steps.</summary>
    Public Function Show(job As String, fileNo As String, ParamArray steps As String()) As String()
        Return InDomain(Function(j) j.Show(job, {"1001", fileNo, DataPath, "Ann Closer", "ann@example.com", "True"}, steps))
    End Function

    Private Function InDomain(run As Func(Of GatewayJob, String())) As String()
        Dim domain = AppDomain.CreateDomain("Gateway", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = Store & "/job.config"})
        domain.SetData("BackEnd", server.Id)
        Try
            Return run(CType(domain.CreateInstanceAndUnwrap(GetType(GatewayJob).Assembly.FullName, GetType(GatewayJob).FullName), GatewayJob))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
        If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
        Directory.Delete(Store, True)
        Directory.Delete(Company, True)
    End Sub

End Class

''' <summary>
''' Runs in the gateway's domain. A step is "Form|action|control|value": it waits until a visible form
''' of that type is open (and, for rows, until the grid holds that many rows), then acts:
''' partners (notes the partner buttons), partner (clicks one), set (a control's text), pick (a list's
''' index, once the list has it), tick and untick (checks or unchecks a grid row's cell, once the grid has the row), press (clicks a button),
''' toggle and untoggle (switches a toggle or check box on or off), state (notes whether it is on), stop (stops the back end), rows (notes the grid's rows: the values of the columns named,
''' ',' between them), ticks (notes a grid's first column, 1 for a ticked row), cell (clicks a grid row's cell, a command
''' cell's button among them, once the grid has the row), fileok (raises the form's file dialog's FileOk, as often as given, each with no file picked), paints (notes how often a grid painted in the second after a second to settle), page (selects a page view's page by name), note (notes a control's text), await (waits until a control
''' shows the text, then notes it), urls (notes each back end address requested so far that holds the text given there, see ApiAddresses), close.
''' </summary>
Public Class GatewayJob
    Inherits MarshalByRefObject

    Public Function Run(code As Integer, args As String(), steps As String()) As String()
        Return Play(steps, Function() New welteTix.ccData().StartProgram(code, args))
    End Function

    Public Function Orders(args As String(), steps As String()) As String()
        Return Play(steps, Function() New welteTix.ccData().GetOrderExpressOrders(args(0), args(2), args(1), False, ""))
    End Function

    Public Function Csc(values As String(), steps As String()) As String()
        Return Play(steps, Function()
                               Call New welteTix.ccData().StartCSC(values, False)
                               Return ""
                           End Function)
    End Function

    Public Function Show(job As String, args As String(), steps As String()) As String()
        Return Play(steps, Function()
                               Dim cc As New welteTix.ccData()
                               If job = "GetBuyerSeller" Then Return cc.GetBuyerSeller(args(0), args(2), args(1), False, "")
                               cc.ShowDocuSign(args, "Main")
                               Return ""
                           End Function)
    End Function

    Private Function Play(steps As String(), job As Func(Of String)) As String()
        ApiAddresses.Keep()
        Dim noted As New List(Of String)
        Dim i = 0
        Dim closing As Form = Nothing
        Dim painted = 0, since As Date
        Dim due = Date.Now.AddSeconds(90)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim boxes = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                For Each box In boxes
                    noted.Add("message: " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                    box.Close()
                Next
                ' A step waits until the boxes closed have returned to their callers.
                ' A form that refused to close (its list still loading) is closed again before the next step.
                If closing IsNot Nothing AndAlso closing.Visible Then closing.Close() : Return
                If boxes.Count > 0 Then Return
                ' A step still waiting after a minute and a half (or a form still open that long after the last step) is given up
                ' (the run would hang): the forms close, so the job returns and the step is noted as not reached.
                If Date.Now > due Then
                    For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                        f.Close()
                    Next
                    Return
                End If
                If i >= steps.Length Then Return
                Dim s = steps(i).Split("|"c)
                Dim form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = s(0) AndAlso f.Visible AndAlso f.Opacity > 0)
                If form Is Nothing Then Return
                Dim control = If(s.Length > 2, Find(form, s(2)), Nothing)
                Try
                Select Case s(1)
                    Case "partners"
                        noted.Add("partners: " & String.Join(", ", Buttons(form).Select(Function(b) b.Name)))
                    Case "partner"
                        Dim button = Buttons(form).First(Function(b) b.Name = s(2))
                        form.BeginInvoke(New Action(AddressOf button.PerformClick))
                    Case "set"
                        control.Text = s(3)
                    Case "pick"
                        Dim list = CType(control, Telerik.WinControls.UI.RadDropDownList)
                        If list.Items.Count <= CInt(s(3)) Then Return
                        Try
                            list.SelectedIndex = CInt(s(3))
                        Catch ex As ArgumentOutOfRangeException
                            Return ' the list's box is still being filled: the next tick picks again
                        End Try
                    Case "press"
                        form.BeginInvoke(New Action(AddressOf CType(control, Telerik.WinControls.UI.RadButton).PerformClick))
                    Case "rows"
                        Dim grid = CType(control, Telerik.WinControls.UI.RadGridView)
                        If grid.Rows.Count < CInt(s(3)) Then Return
                        For Each row In grid.Rows
                            noted.Add("row: " & String.Join(" ", s(4).Split(","c).Select(Function(c) CStr(row.Cells(c).Value))))
                        Next
                    Case "tick", "untick"
                        Dim grid = CType(control, Telerik.WinControls.UI.RadGridView)
                        If grid.Rows.Count <= CInt(s(3)) Then Return
                        grid.Rows(CInt(s(3))).Cells(s(4)).Value = s(1) = "tick"
                    Case "toggle"
                        CType(control, Telerik.WinControls.UI.RadToggleButton).ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                    Case "untoggle"
                        Dim box = CType(control, Telerik.WinControls.UI.RadToggleButton)
                        form.BeginInvoke(New Action(Sub() box.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off))
                    Case "state"
                        noted.Add(s(2) & ": " & CType(control, Telerik.WinControls.UI.RadToggleButton).ToggleState.ToString())
                    Case "stop"
                        Dim backEnd = Process.GetProcessById(CInt(AppDomain.CurrentDomain.GetData("BackEnd")))
                        backEnd.Kill()
                        backEnd.WaitForExit()
                    Case "page"
                        Dim view = CType(control, Telerik.WinControls.UI.RadPageView)
                        view.SelectedPage = view.Pages.First(Function(p) p.Name = s(3))
                    Case "ticks"
                        noted.Add("ticks: " & String.Concat(CType(control, Telerik.WinControls.UI.RadGridView).Rows.Select(Function(r) If(CBool(r.Cells(0).Value), "1", "0"))))
                    Case "cell"
                        Dim view = control.Controls.OfType(Of DataGridView)().First()
                        If view.Rows.Count <= CInt(s(3)) Then Return
                        Dim column = view.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Name = s(4)).Index
                        Dim click = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic)
                        form.BeginInvoke(New Action(Sub() click.Invoke(view, {New DataGridViewCellEventArgs(column, CInt(s(3)))})))
                    Case "paints"
                        Dim view = control.Controls.OfType(Of DataGridView)().First()
                        If since = Nothing Then
                            since = Date.Now
                            AddHandler view.Paint, Sub(o, e) If Date.Now >= since.AddSeconds(1) Then painted += 1
                        End If
                        If Date.Now < since.AddSeconds(2) Then Return
                        noted.Add("paints: " & painted)
                    Case "fileok"
                        Dim dialog = form.GetType().GetProperty(s(2), BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
                        For n = 1 To CInt(s(3))
                            GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dialog, {New ComponentModel.CancelEventArgs()})
                        Next
                    Case "note"
                        noted.Add(s(2) & ": " & control.Text)
                    Case "urls"
                        noted.AddRange(ApiAddresses.Holding(s(2)).Select(Function(u) "url: " & u))
                    Case "await"
                        If control.Text <> s(3) Then Return
                        noted.Add(s(2) & ": " & control.Text)
                    Case "close"
                        form.Close()
                        closing = form
                End Select
                Catch ex As Exception
                    noted.Add("error: " & ex.ToString())
                End Try
                i += 1
                due = Date.Now.AddSeconds(90)
            End Sub
        timer.Start()
        Try
            noted.Add("result: " & job())
            ' A file sync the job started in the background ends before the domain is unloaded.
            PartnerJob.SyncEnded()
        Finally
            timer.Stop()
        End Try
        If i < steps.Length Then noted.Add("not reached: " & steps(i))
        Return noted.ToArray()
    End Function

    Private Shared Function Find(form As Form, name As String) As Control
        Dim field = form.GetType().GetField("_" & name, BindingFlags.Instance Or BindingFlags.NonPublic)
        If field IsNot Nothing Then Return TryCast(field.GetValue(form), Control)
        Return form.Controls.Find(name, True).FirstOrDefault()
    End Function

    Private Shared Function Buttons(form As Form) As IEnumerable(Of Telerik.WinControls.UI.CommandBarButton)
        Return form.Controls.Find("RadCommandBar1", True).Concat(form.Controls.Find("RadCommandBar2", True)).Cast(Of Telerik.WinControls.UI.RadCommandBar)().
            SelectMany(Function(bar) bar.Rows.SelectMany(Function(r) r.Strips.SelectMany(Function(st) st.Items.OfType(Of Telerik.WinControls.UI.CommandBarButton)())))
    End Function

End Class

''' <summary>
''' Keeps each address that the suite's code in this domain requests from the back end's web API
''' (BrariZaAPI), so that a test can see what an address carries; the request is the usual one.
''' </summary>
Public Class ApiAddresses
    Implements Net.IWebRequestCreate

    Private Shared ReadOnly requested As New List(Of String)

    Public Shared Sub Keep()
        Net.WebRequest.RegisterPrefix(Configuration.ConfigurationManager.AppSettings("BrariZaAPI"), New ApiAddresses)
    End Sub

    Public Function Create(uri As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
        SyncLock requested
            requested.Add(uri.ToString())
        End SyncLock
        Return Net.WebRequest.CreateDefault(uri)
    End Function

    ''' <summary>The addresses requested so far that hold the text (in any case).</summary>
    Public Shared Function Holding(text As String) As String()
        SyncLock requested
            Return requested.Where(Function(u) u.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0).ToArray()
        End SyncLock
    End Function

End Class
