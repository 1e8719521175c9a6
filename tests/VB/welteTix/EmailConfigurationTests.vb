''' <summary>
''' 010's e-mail configuration (ccData.ShowEmailConfiguration) on a copy of the sample company, as it
''' ships: the settings folder that bin/ccAzure.dat points at names the branch, the back end stand-in
''' (bin/BackEnd.exe on a temporary store and port 5271) answers the client, and the job runs in an
''' application domain whose config is 009's App.config pointed at that port.
''' </summary>
<Collection("Forms")>
Public Class EmailConfigurationTests

    ''' <summary>Runs in that domain: opens the configuration, enters a server and a subject flag, saves.</summary>
    Public Class ConfigurationJob
        Inherits MarshalByRefObject

        Public Function Run() As Boolean
            Dim entered = False
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                           If TypeOf box IsNot welteTix.EmailConfiguration Then
                                               box.Close() ' a message box
                                           ElseIf box.Visible AndAlso Not entered Then
                                               entered = True
                                               box.Controls.Find("uxSmtpServerTextBox", True)(0).Text = "127.0.0.1"
                                               CType(box.Controls.Find("uxIncludePropertyInSubject", True)(0), CheckBox).Checked = True
                                               Dim save = CType(box.Controls.Find("uxSaveButton", True)(0), Button)
                                               box.BeginInvoke(New Action(AddressOf save.PerformClick))
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Dim saved = New welteTix.ccData().ShowEmailConfiguration("Main", "1001")
            timer.Stop()
            Return saved
        End Function
    End Class

    <Fact>
    Public Sub TheSamplesEmailOptionsOpenAndSave()
        Dim bin = Path.GetDirectoryName(GetType(EmailConfigurationTests).Assembly.Location)
        Dim store = Path.Combine(Path.GetTempPath(), "mailcfg-" & Guid.NewGuid().ToString("N"))
        Dim company = Path.Combine(store, "COMPANY") & "/"
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim settings = store & "/settings/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        File.WriteAllText(settings & "Branches.xml", $"<Branches><Branch name=""Main""><Path>{company}</Path></Branch></Branches>")
        Directory.CreateDirectory(store & "/clients")
        File.WriteAllText(store & "/clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"" }")
        Dim address = "http://127.0.0.1:5271/"
        File.WriteAllText(store & "/job.config", File.ReadAllText(Path.Combine(bin, "welviLix.exe.config")).Replace("http://127.0.0.1:5080/", address))
        Dim azureFile = Path.Combine(bin, "ccAzure.dat")
        Dim savedAzureFile = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
        File.WriteAllText(azureFile, store & "/settings/" & Environment.NewLine)
        Dim server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim domain As AppDomain = Nothing
        Try
            Assert.NotNull(server.StandardOutput.ReadLine())
            domain = AppDomain.CreateDomain("EmailConfiguration", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = store & "/job.config"})
            Dim job = CType(domain.CreateInstanceAndUnwrap(GetType(ConfigurationJob).Assembly.FullName, GetType(ConfigurationJob).FullName), ConfigurationJob)
            Assert.True(job.Run())

            Dim saved = dalreZa.CompanyOptionsEmail.GetSettings(company)
            Assert.Equal({"127.0.0.1", "True", "False"}, {saved.SMTPServer, saved.IncludePropertyInSubject, saved.IncludeBuyerLastNameInSubject})
            Assert.Equal({25, 60}, {saved.SMTPPort, saved.TimeoutInterval})
            Assert.Equal("False", dalreZa.CompanyOptions.GetSettings(company).ArchiveEmails)
        Finally
            If domain IsNot Nothing Then AppDomain.Unload(domain)
            server.Kill()
            server.WaitForExit()
            If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
            Directory.Delete(store, True)
        End Try
    End Sub

    ''' <summary>Runs in that domain: opens the configuration, picks SMTP with the personal login, saves.</summary>
    Public Class SmtpJob
        Inherits MarshalByRefObject

        Public Function Run() As Boolean
            Dim entered = False
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                           If TypeOf box IsNot welteTix.EmailConfiguration Then
                                               box.Close() ' a message box
                                           ElseIf box.Visible AndAlso Not entered Then
                                               entered = True
                                               CType(box.Controls.Find("uxUseSMTP", True)(0), CheckBox).Checked = True
                                               Dim save = CType(box.Controls.Find("uxSaveButton", True)(0), Button)
                                               box.BeginInvoke(New Action(AddressOf save.PerformClick))
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Dim saved = New welteTix.ccData().ShowEmailConfiguration("Main", "1001")
            timer.Stop()
            Return saved
        End Function
    End Class

    ''' <summary>
    ''' A branch on modern authentication that kept its SMTP password (stored encrypted) switches to
    ''' SMTP: the password saved is the one stored, not its encrypted text encrypted again.
    ''' </summary>
    <Fact>
    Public Sub SwitchingToSmtpKeepsTheStoredPassword()
        Dim bin = Path.GetDirectoryName(GetType(EmailConfigurationTests).Assembly.Location)
        Dim store = Path.Combine(Path.GetTempPath(), "mailcfg-" & Guid.NewGuid().ToString("N"))
        Dim company = Path.Combine(store, "COMPANY") & "/"
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim settings = store & "/settings/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        Dim stored = New welteTix.ccData().Encrypt("s3cret", "ann@example.com")
        File.WriteAllText(settings & "Branches.xml", $"<Branches><Branch name=""Main""><Path>{company}</Path><EmailAddress>ann@example.com</EmailAddress><EmailAuthenticationMode>2</EmailAuthenticationMode>" &
                          $"<EmailAuthenticationLogin>ann</EmailAuthenticationLogin><EmailAuthenticationPassword>{stored}</EmailAuthenticationPassword><BrariZaUser>ann@example.com</BrariZaUser></Branch></Branches>")
        Directory.CreateDirectory(store & "/clients")
        File.WriteAllText(store & "/clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"" }")
        Dim address = "http://127.0.0.1:6090/"
        File.WriteAllText(store & "/job.config", File.ReadAllText(Path.Combine(bin, "welviLix.exe.config")).Replace("http://127.0.0.1:5080/", address))
        Dim azureFile = Path.Combine(bin, "ccAzure.dat")
        Dim savedAzureFile = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
        File.WriteAllText(azureFile, store & "/settings/" & Environment.NewLine)
        Dim server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim domain As AppDomain = Nothing
        Try
            Assert.NotNull(server.StandardOutput.ReadLine())
            domain = AppDomain.CreateDomain("EmailConfiguration", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = store & "/job.config"})
            Dim job = CType(domain.CreateInstanceAndUnwrap(GetType(SmtpJob).Assembly.FullName, GetType(SmtpJob).FullName), SmtpJob)
            Assert.True(job.Run())

            Dim branch = XDocument.Load(settings & "Branches.xml").Descendants("Branch").Single()
            Assert.Equal("1", branch.Element("EmailAuthenticationMode").Value)
            Assert.Equal("s3cret", New welteTix.ccData().Decrypt(branch.Element("EmailAuthenticationPassword").Value, "ann@example.com"))
        Finally
            If domain IsNot Nothing Then AppDomain.Unload(domain)
            server.Kill()
            server.WaitForExit()
            If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
            Directory.Delete(store, True)
        End Try
    End Sub

End Class
