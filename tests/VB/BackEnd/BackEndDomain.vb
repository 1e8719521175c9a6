''' <summary>
''' For jobs that talk to the back end: a copy of data/Company under a path wholly in capitals (010's
''' forms upper-case the company path), bin/BackEnd.exe on a temporary store and the given port (or,
''' with startBackEnd False, whatever the test listens with there), and an application domain whose
''' config points BrariZaAPI and the TelteNex endpoint at that port, as a program's App.config does.
''' </summary>
Public NotInheritable Class BackEndDomain
    Implements IDisposable

    ''' <summary>The company folder, ending with a backslash as a branch path does.</summary>
    Public ReadOnly Company As String
    Private ReadOnly folder As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant()
    Private ReadOnly store As String = Path.Combine(Path.GetTempPath(), "backend-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process
    Private ReadOnly domain As AppDomain

    Public Sub New(port As Integer, Optional startBackEnd As Boolean = True)
        Dim bin = Path.GetDirectoryName(GetType(BackEndDomain).Assembly.Location)
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = folder & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Company = folder & "\"
        Directory.CreateDirectory(store)
        Dim address = $"http://127.0.0.1:{port}/"
        If startBackEnd Then
            server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Its first line says it listens; the request log after it is read off so it never blocks.
            server.StandardOutput.ReadLine()
            server.StandardOutput.ReadToEndAsync()
        End If
        Dim config = Path.Combine(store, "job.config")
        File.WriteAllText(config, $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{address}api/"" /></appSettings><system.serviceModel><client>
            <endpoint address=""{address}TelteNex.svc"" binding=""basicHttpBinding"" contract=""ccLink.ITelteNex"" name=""BasicHttpBinding_ITelteNex"" /></client></system.serviceModel></configuration>")
        domain = AppDomain.CreateDomain("BackEndJob", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
    End Sub

    ''' <summary>A job of this assembly, made in the domain.</summary>
    Public Function Job(Of T As MarshalByRefObject)() As T
        Return CType(domain.CreateInstanceAndUnwrap(GetType(T).Assembly.FullName, GetType(T).FullName), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' The jobs' workers may still be calling the back end: the domain goes first.
            AppDomain.Unload(domain)
        Finally
            If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
            server?.WaitForExit()
            Directory.Delete(store, True)
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
