''' <summary>
''' 010's e-mail configuration (ccData.ShowEmailConfiguration) on a copy of the sample company, as it
''' ships: the settings folder that bin/ccAzure.dat points at names the branch, the back end stand-in
''' (bin/BackEnd.exe on a temporary store and port 5271) answers the client, and the job runs in an
''' application domain whose config is 009's App.config pointed at that port.
''' </summary>
<Collection("Forms")>
Public Class EmailConfigurationTests

    ''' <summary>
    ''' Runs in that domain: opens the configuration, enters a server and a subject flag (or, with
    ''' smtp, picks SMTP with the personal login; with ownCredentials, the company's own login for
    ''' the automatic e-mails too), saves.
    ''' </summary>
    Public Class ConfigurationJob
        Inherits MarshalByRefObject

        Public Function Run(smtp As Boolean, ownCredentials As Boolean) As Boolean
            ApiAddresses.Keep()
            Dim entered = False
            Dim due = Date.Now.AddSeconds(60)
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                           If TypeOf box IsNot welteTix.EmailConfiguration Then
                                               box.Close() ' a message box
                                           ElseIf box.Visible AndAlso Not entered Then
                                               entered = True
                                               If smtp Then
                                                   CType(box.Controls.Find("uxUseSMTP", True)(0), CheckBox).Checked = True
                                               Else
                                                   box.Controls.Find("uxSmtpServerTextBox", True)(0).Text = "127.0.0.1"
                                                   CType(box.Controls.Find("uxIncludePropertyInSubject", True)(0), CheckBox).Checked = True
                                               End If
                                               If ownCredentials Then
                                                   CType(box.Controls.Find("uxAutoEmailsCreds", True)(0), CheckBox).Checked = True
                                                   box.Controls.Find("uxEmailCompanyTextBox", True)(0).Text = "office@example.com"
                                                   box.Controls.Find("uxAuthenticationUserCompanyTextBox", True)(0).Text = "office@example.com"
                                                   box.Controls.Find("uxAuthenticationPasswordCompanyTextBox", True)(0).Text = "s3cret"
                                               End If
                                               Dim save = CType(box.Controls.Find("uxSaveButton", True)(0), Button)
                                               box.BeginInvoke(New Action(AddressOf save.PerformClick))
                                           ElseIf Date.Now > due Then
                                               box.Close() ' still open a minute on: the save failed, and the job says so
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Dim saved = New welteTix.ccData().ShowEmailConfiguration("Main", "1001")
            timer.Stop()
            Return saved
        End Function

        ''' <summary>The back end addresses requested in this domain that hold the text.</summary>
        Public Function Addresses(text As String) As String()
            Return ApiAddresses.Holding(text)
        End Function
    End Class

    ''' <summary>
    ''' Copies the sample company, names it in Branches.xml as branch Main (with branchXml's extra
    ''' elements), runs the job there against the back end on port, then checks the company folder and
    ''' the settings folder (the back end's store is the company folder's parent); the back end addresses
    ''' the job requested that hold a password.
    ''' </summary>
    Private Shared Function RunJob(branchXml As String, port As Integer, smtp As Boolean, check As Action(Of String, String), Optional ownCredentials As Boolean = False) As String()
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
        File.WriteAllText(settings & "Branches.xml", $"<Branches><Branch name=""Main""><Path>{company}</Path>{branchXml}</Branch></Branches>")
        Directory.CreateDirectory(store & "/clients")
        File.WriteAllText(store & "/clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"" }")
        Dim address = $"http://127.0.0.1:{port}/"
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
            Assert.True(job.Run(smtp, ownCredentials))
            check(company, settings)
            Return job.Addresses("password=")
        Finally
            If domain IsNot Nothing Then AppDomain.Unload(domain)
            server.Kill()
            server.WaitForExit()
            If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
            Directory.Delete(store, True)
        End Try
    End Function

    <Fact>
    Public Sub TheSamplesEmailOptionsOpenAndSave()
        RunJob("", 5271, False, Sub(company, settings)
                                    Dim saved = dalreZa.CompanyOptionsEmail.GetSettings(company)
                                    Assert.Equal({"127.0.0.1", "True", "False"}, {saved.SMTPServer, saved.IncludePropertyInSubject, saved.IncludeBuyerLastNameInSubject})
                                    Assert.Equal({25, 60}, {saved.SMTPPort, saved.TimeoutInterval})
                                    Assert.Equal("False", dalreZa.CompanyOptions.GetSettings(company).ArchiveEmails)
                                End Sub)
    End Sub

    ''' <summary>
    ''' A branch on modern authentication that kept its SMTP password (stored encrypted) switches to
    ''' SMTP: the password saved is the one stored, not its encrypted text encrypted again.
    ''' </summary>
    <Fact>
    Public Sub SwitchingToSmtpKeepsTheStoredPassword()
        Dim stored = New welteTix.ccData().Encrypt("s3cret", "ann@example.com")
        RunJob($"<EmailAddress>ann@example.com</EmailAddress><EmailAuthenticationMode>2</EmailAuthenticationMode><EmailAuthenticationLogin>ann</EmailAuthenticationLogin>" &
               $"<EmailAuthenticationPassword>{stored}</EmailAuthenticationPassword><BrariZaUser>ann@example.com</BrariZaUser>", 6090, True,
               Sub(company, settings)
                   Dim branch = XDocument.Load(settings & "Branches.xml").Descendants("Branch").Single()
                   Assert.Equal("1", branch.Element("EmailAuthenticationMode").Value)
                   Assert.Equal("s3cret", New welteTix.ccData().Decrypt(branch.Element("EmailAuthenticationPassword").Value, "ann@example.com"))
               End Sub)
    End Sub

    ''' <summary>
    ''' The company's own e-mail login for the automatic e-mails is kept with the back end, its
    ''' password in no URL.
    ''' </summary>
    <Fact>
    Public Sub TheCompanysOwnEmailPasswordIsSavedInNoAddress()
        Dim requested = RunJob("", 6093, False, Sub(company, settings)
                                                    Dim kept = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(company, "..", "clientsettings", "1.json")))
                                                    Assert.Equal("s3cret", CStr(kept("OwnEmailCredentials")("emailPassword")))
                                                End Sub, True)
        Assert.Empty(requested)
    End Sub

End Class
