''' <summary>
''' What 010's partner forms run on in a test: a copy of the sample company under a path wholly in
''' capitals (the forms upper-case the company path), the back end's stand-in (bin/BackEnd.exe) on the
''' given port over a temporary store, and an application domain whose config points BrariZaAPI (or
''' api, a partner's answers) and the TelteNex endpoint there, as a program's App.config does. Jobs
''' run in that domain.
''' </summary>
Public NotInheritable Class PartnerFormHost
    Implements IDisposable

    Public ReadOnly Company As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant() & "/"
    Public ReadOnly Property DataPath As String
        Get
            Return Company.TrimEnd("/"c) & "\DATA\"
        End Get
    End Property
    Public ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "backend-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process
    Private ReadOnly domain As AppDomain

    Public Sub New(port As Integer, Optional api As String = Nothing)
        Dim bin = Path.GetDirectoryName(GetType(PartnerFormHost).Assembly.Location)
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = Company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' The company's text font, which the forms put imported texts in.
        File.WriteAllText(Company & "Options.xml", File.ReadAllText(Company & "Options.xml").Replace("</CompanyOptions>",
            "<FontsMargins><TextFontName>Arial</TextFontName><TextFontSize>10</TextFontSize><TextTabStops>.5</TextTabStops>" &
            "<TextMarginLeft>1</TextMarginLeft><TextMarginRight>1</TextMarginRight><TextMarginTop>1</TextMarginTop><TextMarginBottom>1</TextMarginBottom></FontsMargins></CompanyOptions>"))
        Put("clients", "1", "{""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL""}")
        Dim address = $"http://127.0.0.1:{port}/"
        server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{Store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Its first line says it listens; the rest (a line a request) is read away so that it never blocks.
        Dim listening As New Threading.ManualResetEvent(False)
        AddHandler server.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then listening.Set()
        server.BeginOutputReadLine()
        Assert.True(listening.WaitOne(30000))
        Dim config = Path.Combine(Store, "job.config")
        File.WriteAllText(config, $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{If(api, address & "api/")}"" /></appSettings>" &
            "<system.serviceModel><bindings><basicHttpBinding><binding name=""big"" maxReceivedMessageSize=""2147483647"" /></basicHttpBinding></bindings>" &
            $"<client><endpoint address=""{address}TelteNex.svc"" binding=""basicHttpBinding"" bindingConfiguration=""big"" contract=""ccLink.ITelteNex"" name=""BasicHttpBinding_ITelteNex"" /></client>" &
            "</system.serviceModel></configuration>")
        domain = AppDomain.CreateDomain("PartnerForms", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
    End Sub

    ''' <summary>Puts a record in the back end's store, as a person may (<store>/<kind>/<key>.json).</summary>
    Public Sub Put(kind As String, key As String, json As String)
        Directory.CreateDirectory(Path.Combine(Store, kind))
        File.WriteAllText(Path.Combine(Store, kind, key & ".json"), json)
    End Sub

    Public Function Job(Of T As MarshalByRefObject)() As T
        Return CType(domain.CreateInstanceAndUnwrap(GetType(T).Assembly.FullName, GetType(T).FullName), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        AppDomain.Unload(domain)
        server.Kill()
        server.WaitForExit()
        Directory.Delete(Store, True)
        Directory.Delete(Company, True)
    End Sub

    ''' <summary>Runs an action; each window it opens besides the form (a message box) is closed and its text kept.</summary>
    Public Shared Function Answering(form As Form, action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using answerer As New Timer With {.Interval = 50}
            AddHandler answerer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
                        ' Mono's message box paints its text, kept in a field of its own.
                        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                        seen.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                        box.Close()
                    Next
                End Sub
            answerer.Start()
            action()
        End Using
        Return seen
    End Function

End Class
