Imports System.Reflection
Imports ccCplJackets
Imports Telerik.WinControls.UI
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 008 from its start against the back end's stand-in (bin/BackEnd.exe on a temp store and its own
''' port): a file's tab sends the file's tables (WCFAtoms CCMasterPut), which the stand-in stores as the
''' user's client's closing file, and lists the file's documents, those a CPL partner returned for the
''' file; View writes the document into the file's archive folder. Settings (bin/ccAzure.dat), company
''' and store are temporary; the form runs in an application domain whose config points at the stand-in
''' (TabJob), as 008's App.config does.
''' </summary>
<Collection("Forms")>
Public Class CplJacketsTabTests
    Implements IDisposable

    Private Const Address As String = "http://127.0.0.1:5222/"
    Private ReadOnly bin As String = Path.GetDirectoryName(GetType(CplJacketsTabTests).Assembly.Location)
    Private ReadOnly root As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant() & "/"
    Private ReadOnly azureFile As String = Path.Combine(bin, "ccAzure.dat")
    Private ReadOnly savedAzureFile As String = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
    Private ReadOnly server As Process

    ''' <summary>Runs in that domain: starts 008's form, opens the file's tab and works it as the user does.</summary>
    Public Class TabJob
        Inherits MarshalByRefObject

        Public Function Run(store As String) As String()
            Dim seen As New List(Of String)
            Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
            ' As 008's start does (My Project), one WCFAtoms client first: the tab makes three at once.
            Using warmUp As New welteTix.WCFAtoms.WCFAtomsClient("BasicHttpBinding_IWCFAtoms")
            End Using
            Using main As New CplJacketsForm, timer As New Timer With {.Interval = 100}
                Dim tab As WebBrowserControl = Nothing
                Dim started = DateTime.Now
                Dim ordered = False
                AddHandler timer.Tick,
                    Sub()
                        ' The licence check's box (no licence is granted) and View's.
                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot main).ToList()
                            seen.Add("box: " & PartnerJob.BoxText(box))
                            box.Close()
                        Next
                        If DateTime.Now - started > TimeSpan.FromSeconds(30) Then
                            seen.Add("timed out")
                            main.Close()
                        ElseIf tab Is Nothing Then
                            If Not main.Visible Then Return
                            ' Open, as the file list's button does.
                            GetType(CplJacketsForm).GetMethod("StartWebServices", flags).Invoke(main, {"CC-1001"})
                            tab = CType(GetType(CplJacketsForm).GetProperty("uxFilePageView", flags).GetValue(main), RadPageView).Pages(0).Controls.OfType(Of WebBrowserControl)().Single()
                        ElseIf Not ordered AndAlso File.Exists(store & "files/1.json") AndAlso Grid(tab).DataSource IsNot Nothing Then
                            ' The file is stored: a partner's CPL for it, then the tab's refresh lists it.
                            ordered = True
                            seen.Add("documents before: " & Grid(tab).Rows.Count)
                            Dim cpl = welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod,
                                "Client/CPLJacket/WFG/WFGCreateCPL?emailAddress=ann@example.com&ClientID=1&CCMasterID=1&letterTypeName=Lender%20CPL")
                            seen.Add(If(cpl.Contains("""CplNumber"":""L-000001"""), "ordered L-000001", cpl))
                            CType(GetType(WebBrowserControl).GetProperty("uxRefreshDocuments", flags).GetValue(tab), RadButton).PerformClick()
                        ElseIf ordered AndAlso Grid(tab).Rows.Count > 0 AndAlso Not seen.Any(Function(l) l.StartsWith("CPL_")) Then
                            Dim atom = CType(Grid(tab).Rows(0).DataBoundItem, welteTix.WCFAtoms.Atom)
                            seen.Add(atom.Description)
                            ' Later, so that this timer answers its message box.
                            main.BeginInvoke(New Action(Sub()
                                                            seen.Add("view: " & tab.WriteLetter("View", atom.Seed).ToString())
                                                            main.Close()
                                                        End Sub))
                        End If
                    End Sub
                timer.Start()
                main.ShowDialog()
            End Using
            Return seen.ToArray()
        End Function

        Private Shared Function Grid(tab As WebBrowserControl) As RadGridView
            Return CType(GetType(WebBrowserControl).GetProperty("RadGridView1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab), RadGridView)
        End Function
    End Class

    Public Sub New()
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = root & "CO" & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim engine As New DbRoutines
        Assert.True(engine.InitializeCodebase(root & "CO\DATA\"))
        Dim files As New welteTix.CcMasterDAL(root & "CO\DATA\", engine)
        Dim closing = files.Initialize_Field_Values()
        closing.TRACKNAME = "Oak Sale" : closing.BNAMES = "Ann Buyer" : closing.CLOSEDATE = #5/1/2024# : closing.SALESPRICE = 250000D
        Assert.True(files.AddRecord(closing, "CC-1001"))
        engine.FinishCodebase()

        Dim settings = root & "SETTINGS/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        File.WriteAllText(azureFile, root & "SETTINGS/" & Environment.NewLine)
        File.WriteAllText(settings & "Branches.xml",
            $"<Branches><Branch name=""Main""><Path>{root}CO\</Path><BrariZaUser>ann@example.com</BrariZaUser>
              <BrariZaPassword>{New welteTix.ccData().Encrypt("s3cret", "ann@example.com")}</BrariZaPassword><Files><LastFile_1>CC-1001</LastFile_1></Files></Branch></Branches>")
        File.WriteAllText(settings & "TelteNex.xml", "<TelteNex><MRUCompany>Main</MRUCompany></TelteNex>")

        For Each record In {"clients/1.json|{ ""ClientId"": 1, ""ClientNo"": ""1001"" }",
                            "users/ann@example.com.json|{ ""Email"": ""ann@example.com"", ""Password"": ""s3cret"", ""Active"": true, ""ClientId"": 1 }",
                            "partneraccounts/wfg.json|{ ""Partner"": ""WFGTitleSearch"", ""UserName"": ""ann-wfg"", ""Password"": ""pw"" }",
                            "collabcredentials/1.json|{ ""ClientID"": 1, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""WFGTitleSearch"", ""CollabUserName"": ""ann-wfg"", ""CollabPassword"": ""pw"" }"}
            Dim parts = record.Split("|"c)
            Directory.CreateDirectory(Path.GetDirectoryName(root & "STORE/" & parts(0)))
            File.WriteAllText(root & "STORE/" & parts(0), parts(1))
        Next
        server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{root}STORE"" {Address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.NotNull(server.StandardOutput.ReadLine())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub TheTabStoresTheFileListsItsDocumentsAndViewWritesOne()
        Dim config = root & "tab.config"
        File.WriteAllText(config,
            $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{Address}api/"" /><add key=""WebLinkAPI"" value=""{Address}weblink/"" /></appSettings>
              <system.serviceModel><client><endpoint address=""{Address}WCFAtoms.svc"" binding=""basicHttpBinding"" contract=""WCFAtoms.IWCFAtoms"" name=""BasicHttpBinding_IWCFAtoms"" />
              </client></system.serviceModel></configuration>")
        Dim domain = AppDomain.CreateDomain("Tab", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
        Dim seen As String()
        Try
            seen = CType(domain.CreateInstanceAndUnwrap(GetType(TabJob).Assembly.FullName, GetType(TabJob).FullName), TabJob).Run(root & "STORE/")
        Finally
            AppDomain.Unload(domain)
        End Try
        ' No document before the CPL; the PDF is written where View opens it (no PDF viewer here: its error is shown).
        Assert.Equal({"documents before: 0", "ordered L-000001", "CPL_L-000001.pdf", "box: An Error occurred... Access denied", "view: False"}, seen.Where(Function(l) Not l.StartsWith("box: License")))
        Assert.Equal("%PDF", File.ReadAllText(root & "CO/DATA/ARCHIVE DOCUMENTS/CC-1001/CPL_L-000001.pdf").Substring(0, 4))
        ' What the tab sent is the client's closing file.
        Dim stored = File.ReadAllText(root & "STORE/files/1.json")
        Assert.Contains("""FILENO"": ""CC-1001""", stored)
        Assert.Contains("""BNAMES"": ""Ann Buyer""", stored)
        Assert.Contains("""CLOSEDATE"": ""2024-05-01T00:00:00""", stored)
    End Sub

End Class
