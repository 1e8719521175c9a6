''' <summary>
''' The back end's stand-in for a test: bin/BackEnd.exe on a temporary store and the port given, records
''' put in the store by hand, and an application domain whose config points BrariZaAPI and the TelteNex
''' endpoint there (as a program's App.config does), where the suite's code runs. Also a temporary company
''' (a copy of data/Company under a path written in capitals, as the 010 forms that upper-case it need).
''' </summary>
Public Class BackEndStandIn
    Implements IDisposable

    Public ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "backend-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Company As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant() & "/"
    Private ReadOnly server As Process
    Private ReadOnly domain As AppDomain

    ''' <summary>With blobPort, its GetAzureAccountInfo names the Azurite on that port (see Azurite).</summary>
    Public Sub New(port As Integer, Optional blobPort As Integer = 0)
        Dim bin = Path.GetDirectoryName(GetType(BackEndStandIn).Assembly.Location)
        Dim address = $"http://127.0.0.1:{port}/"
        server = Process.Start(Azurite.BackEnd(bin, Store, address, blobPort))
        ' Its first line says it listens.
        Assert.NotNull(server.StandardOutput.ReadLine())
        Dim config = Path.Combine(Store, "job.config")
        File.WriteAllText(config, $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{address}api/"" /></appSettings>
            <system.serviceModel><bindings><basicHttpBinding><binding name=""big"" maxReceivedMessageSize=""2147483647"" /></basicHttpBinding></bindings>
            <client><endpoint address=""{address}TelteNex.svc"" binding=""basicHttpBinding"" bindingConfiguration=""big"" contract=""ccLink.ITelteNex"" name=""BasicHttpBinding_ITelteNex"" />
            <endpoint address=""{address}Sytato.asmx"" binding=""basicHttpBinding"" contract=""Sytato.WebServicesSoap"" name=""WebServicesSoap"" /></client>
            </system.serviceModel></configuration>")
        domain = AppDomain.CreateDomain("BackEndJob" & port, Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = Company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
    End Sub

    ''' <summary>The company's DATA folder as the programs write it.</summary>
    Public ReadOnly Property DataPath As String
        Get
            Return Company.TrimEnd("/"c) & "\DATA\"
        End Get
    End Property

    ''' <summary>A record put in the store by hand: &lt;store&gt;/&lt;kind&gt;/&lt;key&gt;.json.</summary>
    Public Sub Put(kind As String, key As String, json As String)
        Directory.CreateDirectory(Path.Combine(Store, kind))
        File.WriteAllText(Path.Combine(Store, kind, key & ".json"), json)
    End Sub

    ''' <summary>A job (a MarshalByRefObject of this assembly) made in the domain that points at the stand-in.</summary>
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

End Class

''' <summary>Reaches a form's or module's private members, as the tests drive the suite's own handlers.</summary>
Public Module Privates

    Public Function Member(target As Object, name As String) As Object
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim t = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim instance = If(TypeOf target Is Type, Nothing, target)
        Dim f = t.GetField(name, flags)
        If f IsNot Nothing Then Return f.GetValue(instance)
        Dim p = t.GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(instance)
        Return t.GetField("_" & name, flags).GetValue(instance)
    End Function

    Public Sub SetMember(target As Object, name As String, value As Object)
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim f = target.GetType().GetField(name, flags)
        If f IsNot Nothing Then f.SetValue(target, value) Else target.GetType().GetProperty(name, flags).SetValue(target, value)
    End Sub

    Public Function Invoke(target As Object, name As String, ParamArray args As Object()) As Object
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim t = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Return t.GetMethod(name, flags).Invoke(If(TypeOf target Is Type, Nothing, target), args)
    End Function

    ''' <summary>A listener on the port's /api/ that answers every request with an empty body (a back end that sends nothing back).</summary>
    Public Function EmptyAnswers(port As Integer) As Net.HttpListener
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add($"http://127.0.0.1:{port}/api/")
        listener.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Do While listener.IsListening
                                         Try
                                             listener.GetContext().Response.Close()
                                         Catch ex As ObjectDisposedException ' closed (Mono's IsListening stays True)
                                             Exit Do
                                         Catch ex As Exception
                                         End Try
                                     Loop
                                 End Sub)
        Return listener
    End Function

    ''' <summary>Runs an action; each message box (any form opened meanwhile) is answered with the button named answer, else closed.</summary>
    Public Sub Answering(action As Action, Optional answer As String = "")
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using answerer As New Timer With {.Interval = 50}
            AddHandler answerer.Tick, Sub()
                                          For Each box In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                                              Dim button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
                                              If button IsNot Nothing Then button.PerformClick() Else box.Close()
                                          Next
                                      End Sub
            answerer.Start()
            action()
        End Using
    End Sub

End Module
