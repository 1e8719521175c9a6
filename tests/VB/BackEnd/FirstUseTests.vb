' Drives first-use screens end to end and checks what each one shows. Each job class inherits
' MarshalByRefObject so that InDomain can create it in a fresh AppDomain, call it there through a
' proxy and unload the domain afterwards. Inside a job, a Windows Forms Timer polls
' Application.OpenForms every 200 ms. On each tick it records what it sees, closes any message box
' and presses the next button, so that the blocking call the job makes can return. The job hands
' back the list it recorded, and the Fact compares that list with the expected sequence.
Imports IxmeFen

''' <summary>
''' What a new user meets first, each from its start against the back end's stand-in (GatewayRun: a
''' client 1001 with ann@example.com, a file, the settings bin/ccAzure.dat points at): a partner's
''' credentials with none stored, 013's password rules with none stored, the e-mail form with a secure
''' trigger word, the splash's stored message. Each job runs in a domain whose config is 009's App.config
''' pointed at the stand-in.
''' </summary>
<Collection("Forms")>
Public Class FirstUseTests

    ''' <summary>
    ''' Creates the domain with the test assembly's folder as its base and job.config in the run's
    ''' store as its configuration. It builds T inside that domain and passes the resulting proxy to
    ''' job. Whatever job returns must be able to cross the domain boundary; every caller here
    ''' returns a string array.
    ''' </summary>
    Private Shared Function InDomain(Of T As MarshalByRefObject, R)(run As GatewayRun, job As Func(Of T, R)) As R
        Dim domain = AppDomain.CreateDomain("FirstUse", Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(GetType(FirstUseTests).Assembly.Location), .ConfigurationFile = run.Store & "/job.config"})
        Try
            ' CreateInstanceAndUnwrap is given T's assembly and type full names, so T needs a
            ' public parameterless constructor. The job's result is computed before Finally
            ' unloads the domain.
            Return job(CType(domain.CreateInstanceAndUnwrap(GetType(T).Assembly.FullName, GetType(T).FullName), T))
        Finally
            ' Unloading in Finally drops the domain, with any forms or configuration it loaded,
            ' even when the job throws.
            AppDomain.Unload(domain)
        End Try
    End Function

    <Fact>
    Public Sub WithNoCredentialsStoredTheCredentialsDialogsOpenAndThePartnersFormsLoad()
        Using run As New GatewayRun("GW-1", "FL", "Pinellas", 5620)
            run.Put("gatewaypartners/sf.json", "{ ""Section"": ""eRecording"", ""ShortName"": ""Simplifile"", ""States"": [""FL""] }")
            ' Each step is a pipe-separated string that starts with a form name and an action. The
            ' steps save a user name, password and organization in the credentials dialog, then
            ' close the partner form.
            Dim noted = run.Start(4, "GW-1", "MainForm|partner|Simplifile", "SimplifileForm|await|uxStatusLabel|No Packages Found", "SimplifileForm|press|btnCredentials",
                "SimplifileConfigurationForm|set|uxUserNameTextBox|ann-sf", "SimplifileConfigurationForm|set|uxPasswordTextBox|pw",
                "SimplifileConfigurationForm|set|uxOrganizationIdTextBox|ORG1", "SimplifileConfigurationForm|press|uxSaveButton",
                "SimplifileForm|close")
            ' Only two entries are expected, the awaited status label and the final result, so the
            ' set, press and close steps must note nothing.
            Assert.Equal({"uxStatusLabel: No Packages Found", "result: **SUCCESS**"}, noted)
            ' Exactly one collabcredentials record must exist, holding the user name typed in the
            ' dialog.
            Assert.Equal("ann-sf", CStr(run.Records("collabcredentials").Single()("CollabUserName")))

            ' Fidelity's form signs in with the vendor's token and the user's e-mail (it has no credentials button) and lists the agents.
            run.Put("partnerlists/fidelity.json", "{ ""Partner"": ""Fidelity"", ""List"": ""getFidelityCPLAgentList"", ""Items"": [ { ""agentNumber"": ""F1"", ""customerBusinessName"": ""Lone Star Title"" } ] }")
            Dim seen = InDomain(run, Function(job As PartnerJob) job.Run({"1001", "GW-1", run.DataPath}, "Fidelity", "wait uxAgent", "close"))
            Assert.Equal({"result: True"}, seen)
        End Using
    End Sub

    ''' <summary>013 as 010 starts it: the security users' password requirements, a rule saved and the dialog opened again.</summary>
    Public Class PasswordRulesJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' opened counts how many times the password options button has been pressed. On the first
        ''' press, the handler reads the defaults, types 8, ticks upper and presses OK. On the
        ''' second press, it reads the values again and presses Cancel. After that, it closes the
        ''' users form.
        ''' </summary>
        Public Function Run() As String()
            Dim seen As New List(Of String)
            Dim opened = 0
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim rules = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "frmSecurityPasswordRequirements" AndAlso f.Visible)
                    Dim users = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "frmSecurityUsers" AndAlso f.Visible)
                    If rules IsNot Nothing Then
                        Dim box = Function(name As String) CType(Member(rules, name), Control)
                        seen.Add($"{box("txtMinimumLength").Text} {box("txtPriorPasswords").Text} upper {CType(box("chkMustContainUpper"), CheckBox).Checked}")
                        If opened = 1 Then
                            box("txtMinimumLength").Text = "8"
                            CType(box("chkMustContainUpper"), CheckBox).Checked = True
                        End If
                        ' BeginInvoke posts the click to the dialog's message queue, so the click
                        ' runs after this tick handler returns instead of inside it.
                        rules.BeginInvoke(New Action(AddressOf CType(box(If(opened = 1, "cmdOk", "cmdCancel")), Button).PerformClick))
                        ' Stopping and restarting the timer resets its interval. This gives the
                        ' dialog a full 200 ms to close before the next tick looks for it again.
                        timer.Stop()
                        timer.Start()
                    ElseIf users IsNot Nothing AndAlso opened < 2 Then
                        opened += 1
                        users.BeginInvoke(New Action(AddressOf CType(Member(users, "ssToolBar"), ToolStrip).Items("ID_PasswordOptions").PerformClick))
                    ElseIf users IsNot Nothing Then
                        users.Close()
                    End If
                    ' Any message box is noted and closed so it cannot block the flow. The
                    ' expected result contains no such entries.
                    For Each other In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        seen.Add("message: " & PartnerJob.BoxText(other))
                        other.Close()
                    Next
                End Sub
            timer.Start()
            ' CreateObject creates the object late-bound by ProgID, so Start and SecurityUsers are
            ' resolved at run time.
            Dim program = CreateObject("IxmeFen.StartProgram")
            program.Start("1001")
            ' The user signed in, as 013's login keeps them: an administrator (the test's back end says).
            FileInfo.Instance.CurrentUser = "ann@example.com"
            ' This call blocks while the timer drives both openings. It returns once the handler
            ' has closed the users form.
            program.SecurityUsers()
            timer.Stop()
            Return seen.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub APasswordRuleSavedComesBackWhenTheRequirementsOpenAgain()
        Using run As New GatewayRun("GW-2", "FL", "Pinellas", 5621)
            run.Put("users/ann.json", "{ ""Email"": ""ann@example.com"", ""Password"": ""s3cret"", ""Active"": true, ""ClientID"": 1, ""Role"": ""Administrator"" }")
            ' The first reading shows the defaults. The second shows the minimum length 8 and the
            ' upper-case rule saved by OK, while prior passwords stay at 0.
            Assert.Equal({"0 0 upper False", "8 0 upper True"}, InDomain(run, Function(job As PasswordRulesJob) job.Run()))
        End Using
    End Sub

    ''' <summary>010's e-mail form as ccData.ShowEmailForms opens it: what it shows, then Send.</summary>
    Public Class EmailJob
        Inherits MarshalByRefObject

        Public Function Run(dataPath As String) As String()
            Dim seen As New List(Of String)
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        seen.Add("message: " & PartnerJob.BoxText(box))
                        box.Close()
                    Next
                    Dim form = Application.OpenForms.OfType(Of welteTix.EmailForm)().FirstOrDefault(Function(f) f.Visible)
                    ' The seen.Count > 0 guard makes the handler read the form and press Send only
                    ' once. A message box noted earlier also stops it from pressing Send.
                    If form Is Nothing OrElse seen.Count > 0 Then Return
                    seen.Add($"secure {CType(Member(form, "ckSecure"), CheckBox).Checked}: {CType(Member(form, "uxSubject"), Control).Text}")
                    form.BeginInvoke(New Action(AddressOf CType(Member(form, "uxSendEmailButton"), Button).PerformClick))
                End Sub
            timer.Start()
            ' ShowEmailForms returns only after the form is gone, and its result is recorded as
            ' the last entry.
            seen.Add("sent: " & New welteTix.ccData().ShowEmailForms({}, "1001", "GW-3", dataPath, "Main", False, "", 0, subject:="Closing papers", toAddress:="bob@example.com"))
            timer.Stop()
            Return seen.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub TheEmailFormOpensWithTheSecureTriggerWordAndSends()
        Using run As New GatewayRun("GW-3", "FL", "Pinellas", 5622)
            ' SecureEmail is true on this client, which is expected to tick the secure box when
            ' the form opens.
            run.Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL"", ""SecureEmail"": true }")
            Dim mail As New MailCatcher(5623)
            ' The options file points SMTP at the local catcher and sets the trigger word. For
            ' example, "Secure: " plus "Closing papers" gives the expected subject "Secure:
            ' Closing papers".
            Dim options = XDocument.Load(run.Company & "OptionsEmail.xml")
            options.Root.Element("SMTPServer").Value = "127.0.0.1"
            options.Root.Element("SMTPPort").Value = mail.Port.ToString()
            options.Root.Element("SecureTriggerWord").Value = "Secure: "
            options.Save(run.Company & "OptionsEmail.xml")
            Assert.Equal({"secure True: Secure: Closing papers", "sent: True"}, InDomain(run, Function(job As EmailJob) job.Run(run.DataPath)))
            ' Received.Result waits for the catcher's task and checks that the trigger word
            ' reached the sent message.
            Assert.Contains("Subject: Secure: Closing papers", mail.Received.Result)
        End Using
    End Sub

    ''' <summary>
    ''' 010's e-mail form as ccData.ShowEmailForms opens it with the files given: all selected, Combine,
    ''' its save dialog closed unanswered, then the form closed; the attachments listed after the cancel.
    ''' </summary>
    Public Class EmailCombineJob
        Inherits MarshalByRefObject

        Public Function Run(dataPath As String, pdfs As String()) As String()
            Dim seen As New List(Of String)
            ' stage moves through four values. At 0, the handler selects every attachment and
            ' starts Combine, which sets it to 1. Any other visible form sets it to 2. When the
            ' next tick finds no other form, it lists the attachments, closes the form and sets it
            ' to 3.
            Dim stage = 0
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim form = Application.OpenForms.OfType(Of welteTix.EmailForm)().FirstOrDefault(Function(f) f.Visible)
                    If form Is Nothing Then Return
                    Dim list = CType(Member(form, "uxAttachments"), Telerik.WinControls.UI.RadListView)
                    ' others is taken before anything is closed, so every extra visible form is
                    ' noted once and moves stage to 2.
                    Dim others = Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
                    For Each other In others
                        seen.Add(If(other.GetType().Name = "MessageBoxForm", "message: " & PartnerJob.BoxText(other), "closed: " & other.Text))
                        other.Close()
                    Next
                    If others.Count > 0 Then
                        stage = 2
                    ElseIf stage = 0 Then
                        stage = 1
                        list.Select(list.Items.ToArray())
                        ' uxCombine_Click is not public, so it is found through reflection with
                        ' the Instance and NonPublic flags and posted with BeginInvoke.
                        form.BeginInvoke(New Action(Sub() form.GetType().GetMethod("uxCombine_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, Nothing)))
                    ElseIf stage = 2 Then
                        stage = 3
                        seen.Add("listed: " & String.Join(",", list.Items.Select(Function(i) i.Text)))
                        form.Close()
                    End If
                End Sub
            timer.Start()
            Call New welteTix.ccData().ShowEmailForms(pdfs, "1001", "GW-4", dataPath, "Main", False, "", 0, subject:="Closing papers")
            timer.Stop()
            Return seen.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub TheEmailFormsCombineCancelledAtItsSaveDialogKeepsTheAttachments()
        Using run As New GatewayRun("GW-4", "FL", "Pinellas", 7511)
            ' All three files first get a PDF header. The third file, the .txt, is then
            ' overwritten with plain text.
            Dim pdfs = {run.Store & "/Deed.pdf", run.Store & "/Note.pdf", run.Store & "/Deed.txt"}
            For Each pdf In pdfs
                File.WriteAllText(pdf, "%PDF-1.4")
            Next
            File.WriteAllText(pdfs(2), "Deed text")
            ' The expected sequence is the save dialog, titled Save As, closed unanswered,
            ' followed by all three attachments still listed in their original order.
            Assert.Equal({"closed: Save As", "listed: Deed.pdf,Note.pdf,Deed.txt"}, InDomain(run, Function(job As EmailCombineJob) job.Run(run.DataPath, pdfs)))
            ' Deed.txt's PDF leaves the Deed.pdf beside it as it was.
            Assert.Equal("%PDF-1.4", File.ReadAllText(pdfs(0)))
        End Using
    End Sub

    ''' <summary>The splash as ccData.ShowSplashScreen shows it, twice: each message's picture, acknowledged.</summary>
    Public Class SplashJob
        Inherits MarshalByRefObject

        Public Function Run(dataPath As String) As String()
            Dim seen As New List(Of String)
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        seen.Add("message: " & PartnerJob.BoxText(box))
                        box.Close()
                    Next
                    Dim form = Application.OpenForms.OfType(Of welteTix.MessagesForm)().FirstOrDefault(Function(f) f.Visible)
                    Dim acknowledge = If(form Is Nothing, Nothing, CType(Member(form, "uxAcknowledgeButton"), Button))
                    ' The handler does nothing until the acknowledge button exists and is enabled.
                    ' This means the picture is read only once the form allows it to be
                    ' acknowledged.
                    If acknowledge Is Nothing OrElse Not acknowledge.Enabled Then Return
                    Dim picture = CType(Member(form, "PictureBox1"), PictureBox).Image
                    seen.Add($"picture {picture.Width}x{picture.Height}")
                    acknowledge.PerformClick()
                End Sub
            timer.Start()
            ' Each label is added before its call, so any picture recorded afterwards belongs to
            ' that call.
            For Each time In {"first", "again"}
                seen.Add(time)
                Call New welteTix.ccData().ShowSplashScreen("1001", dataPath)
            Next
            timer.Stop()
            Return seen.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub TheSplashShowsAStoredMessagesPictureOnce()
        ' Azurite (README "Azure storage for runs") on a port of its own, the back end's account pointed there.
        Using storage As New Azurite(5625), run As New GatewayRun("GW-7", "FL", "Pinellas", 5624, storage.Port)
            ' A 4x3 bitmap is used so that the recorded size identifies this exact image.
            Using picture As New Bitmap(4, 3)
                picture.Save(run.Store & "/welcome.png", Imaging.ImageFormat.Png)
            End Using
            storage.Upload("welcome.png", run.Store & "/welcome.png", "prod")
            ' The message record names the uploaded blob as its media and has a delay of 0.
            run.Put("mediamessages/1.json", "{ ""ClientNo"": ""1001"", ""messageID"": 1, ""mediaDescription"": ""welcome.png"", ""mediaDelay"": 0 }")
            ' "picture 4x3" appears only after "first", so the second call must show nothing to
            ' acknowledge.
            Assert.Equal({"first", "picture 4x3", "again"}, InDomain(run, Function(job As SplashJob) job.Run(run.DataPath)))
        End Using
    End Sub

End Class
