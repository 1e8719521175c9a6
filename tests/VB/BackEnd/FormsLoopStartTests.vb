''' <summary>
''' 013's start as a WinForms program makes it (009's file screen: CreateObject("IxmeFen.StartProgram"),
''' Start), inside a form's message loop, against the back end's stand-in with a short send timeout.
''' </summary>
<Collection("Forms")>
Public Class FormsLoopStartTests

    Public Class StartJob
        Inherits MarshalByRefObject

        ''' <summary>Starts n times from a shown form; the client's name each start left (none when its call failed).</summary>
        Public Function Starts(n As Integer) As String()
            Dim names As New List(Of String)
            Using form As New Form
                AddHandler form.Shown, Sub()
                                           Answering(Sub()
                                                         For i = 1 To n
                                                             IxmeFen.FileInfo.Instance.tblclient = Nothing
                                                             Dim starter As Object = CreateObject("IxmeFen.StartProgram")
                                                             starter.Start("1001")
                                                             names.Add(If(IxmeFen.FileInfo.Instance.tblclient?.ClientName, "none"))
                                                         Next
                                                     End Sub)
                                           form.Close()
                                       End Sub
                Application.Run(form)
            End Using
            Return names.ToArray()
        End Function
    End Class

    ''' <summary>Runs taskset (util-linux) on this process; what it printed.</summary>
    Private Shared Function Taskset(args As String) As String
        Using p = Process.Start(New ProcessStartInfo("taskset", $"{args} {Process.GetCurrentProcess().Id}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    <Fact>
    Public Sub EachStartInAFormsLoopGetsTheClientWithinItsTimeout()
        Using run As New GatewayRun("CC-1", "FL", "Pinellas", 5600)
            Dim config = run.Store & "/job.config"
            File.WriteAllText(config, File.ReadAllText(config).Replace("<binding name=""big"" ", "<binding name=""big"" sendTimeout=""00:00:05"" "))
            ' The program's threads on one processor, as on a busy machine: a start's connection is then
            ' mostly ready before its call looks, the case that waited out the whole timeout.
            Dim cpus = Taskset("-c -p").Split(" "c).Last()
            Taskset($"-a -c -p {cpus.Split("-"c, ","c)(0)}")
            Dim domain = AppDomain.CreateDomain("Starts", Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(GetType(StartJob).Assembly.Location), .ConfigurationFile = config})
            Try
                Dim job = CType(domain.CreateInstanceAndUnwrap(GetType(StartJob).Assembly.FullName, GetType(StartJob).FullName), StartJob)
                Assert.Equal(Enumerable.Repeat("Sample Title", 6), job.Starts(6))
            Finally
                Taskset($"-a -c -p {cpus}")
                AppDomain.Unload(domain)
            End Try
        End Using
    End Sub

End Class
