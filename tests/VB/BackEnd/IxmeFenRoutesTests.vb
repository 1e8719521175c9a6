' Drives the IxmeFen program's security, document-type, Speed Text, frmErnstRates and label forms
' without anyone at the keyboard, through IxmeFenJob, and checks what those forms show and keep.
' Started puts a client record and an administrator user in backEnd, has backEnd make the job, and
' calls Start. Start fills the program's shared fields, the DBF engine and FileInfo.Instance with
' what the forms read. Every other job method relies on that, and each test ends with Finish,
' which closes the engine Start opened. Forms are driven by passing handler names to Invoke and
' reading controls through Member. Where a handler opens further forms, a Windows Forms timer
' started beforehand fills those forms in or closes them.
Imports CALMENO.DAL.DBF
Imports IxmeFen

''' <summary>
''' 013's dialogs that keep their data in the back end, through its stand-in: the security users and a
''' user's settings (StartProgram.UserEdit, frmSecurityUsers), the document types (frmDocumentType) and
''' Speed Text. The job sets what StartProgram.Start and LoadApplication set: the client from the back
''' end, the company's paths and DBF engine, the branch.
''' </summary>
<Collection("Forms")>
Public Class IxmeFenRoutesTests

    ''' <summary>
    ''' Inheriting MarshalByRefObject lets an instance that lives in another application domain be
    ''' called from the test through a proxy. The job keeps one DBF engine for its whole life.
    ''' </summary>
    Public Class IxmeFenJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Start initializes this engine and hands the same object to the program's globals. The
        ''' frmErnstRates methods build their DAL objects on it too, so the records they add sit in
        ''' the files the form reads.
        ''' </summary>
        Private ReadOnly engine As New DbRoutines

        Public Sub Start(company As String)
            ' The globals type is looked up by name in StartProgram's assembly. Every SetValue
            ' below passes Nothing as the target, which works only because these fields are
            ' Shared.
            Dim globals = GetType(StartProgram).Assembly.GetType("IxmeFen.Closers_Choice_Public_Variables")
            ' Trailing forward slashes are trimmed and one backslash is appended, so a company
            ' given as "C:/co/" becomes "C:/co\" before DataPaths derives its folders from it.
            Dim paths As New welteTix.DataPaths(company.TrimEnd("/"c) & "\")
            ' The engine is opened on the databases path DataPaths computed; Finish closes it
            ' again.
            engine.InitializeCodebase(paths.DatabasesPath)
            globals.GetField("dataPath").SetValue(Nothing, paths)
            globals.GetField("dbEngine").SetValue(Nothing, engine)
            globals.GetField("ccApp").SetValue(Nothing, New dalreZa.CompanyOptions)
            globals.GetField("ccBranch").SetValue(Nothing, New dalreZa.Branches.Branch With {.BrariZaUser = "ann@example.com"})
            ' ClientNo matches the number of the client record Started puts in backEnd. CC-1 is
            ' the file number the frmErnstRates methods add their records under.
            FileInfo.Instance.ClientNo = "1007"
            FileInfo.Instance.CurrentFileNo = "CC-1"
            Using c As New welteTix.ccLink.TelteNexClient
                ' tblclient holds the record this call returns for number 1007, so the client must
                ' already be in backEnd when Start runs.
                FileInfo.Instance.tblclient = c.GetClientByClientNo("1007")
            End Using
        End Sub

        ''' <summary>UserEdit for a new user, filled and saved once it shows.</summary>
        Public Sub AddUser(email As String, first As String, last As String, role As String)
            ' A Windows Forms timer ticks only while a message loop runs on this thread, so its
            ' ticks arrive while UserEdit below is pumping messages for its dialog. Until the
            ' settings dialog is open, each tick returns and tries again 200 ms later.
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim dialog = Application.OpenForms.OfType(Of frmSecurityUserSettings).FirstOrDefault
                                       If dialog Is Nothing Then Return
                                       ' The timer stops before the fields are filled, so the save
                                       ' click, which can show more forms and pump messages,
                                       ' cannot re-enter this handler.
                                       timer.Stop()
                                       dialog.txtUserName.Text = email
                                       dialog.txtFirstName.Text = first
                                       dialog.txtLastName.Text = last
                                       ' The group drop-down is reached through Member, unlike the
                                       ' text boxes; the role is chosen by setting the drop-down's
                                       ' text.
                                       CType(Member(dialog, "cboGroups"), Telerik.WinControls.UI.RadDropDownList).Text = role
                                       dialog.cmdSave.PerformClick()
                                   End Sub
            timer.Start()
            ' The timer has to be running before this call, because the dialog gets filled and
            ' saved only from the timer's ticks.
            Call New StartProgram().UserEdit("")
        End Sub

        ''' <summary>The security users list: e-mail, name and role of each.</summary>
        Public Function Users() As String()
            ' Passing True to CreateInstance allows a non-public parameterless constructor.
            Using form = CType(Activator.CreateInstance(GetType(StartProgram).Assembly.GetType("IxmeFen.frmSecurityUsers"), True), Form)
                Invoke(form, "LoadUsers")
                ' Each bound User becomes "email name role". The test expects the administrator
                ' from Started first and the added user second, with Name holding first and last
                ' name together.
                Return CType(CType(Member(form, "uxUsers"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of User)).Select(Function(u) $"{u.emailAddress} {u.Name} {u.Role}").ToArray()
            End Using
        End Function

        ''' <summary>
        ''' frmSecurityUsers as loaded for the user signed in (FileInfo.CurrentUser, as 013's login keeps it):
        ''' whether the password options and disable security show, and the forms its Edit command opens for the account.
        ''' </summary>
        Public Function SecurityUsers(signedIn As String, account As String) As String()
            ' This is set before the load handler runs because the toolbar and the Edit command
            ' depend on it. For a plain user both toolbar items are off and editing an
            ' administrator opens a MessageBoxForm; for the administrator both are on and the
            ' settings form opens.
            FileInfo.Instance.CurrentUser = signedIn
            Using form = CType(Activator.CreateInstance(GetType(StartProgram).Assembly.GetType("IxmeFen.frmSecurityUsers"), True), Form)
                Invoke(form, "frmSecurityUsers_Load", form, EventArgs.Empty)
                Dim bar = CType(Member(form, "ssToolBar"), ToolStrip)
                Dim grid = CType(Member(form, "uxUsers"), Telerik.WinControls.UI.RadGridView)
                ' The row is found through its bound User's e-mail so the Edit cell can be
                ' targeted; First throws if the account isn't listed.
                Dim row = grid.Rows.First(Function(r) CType(r.DataBoundItem, User).emailAddress = account)
                ' The forms already open are recorded so that the timer below touches only the
                ' forms the Edit command opens.
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Dim opened As New List(Of String)
                ' Every 50 ms, each newly opened form has its type name recorded and is then
                ' closed, which lets a modal form opened by the command return. The Using disposes
                ' the timer once the command handler is done.
                Using closer As New Timer With {.Interval = 50}
                    AddHandler closer.Tick, Sub()
                                                For Each f In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                                                    opened.Add(f.GetType().Name)
                                                    f.Close()
                                                Next
                                            End Sub
                    closer.Start()
                    ' The arguments name the row and the Edit column, as a click on that command
                    ' cell would.
                    Invoke(form, "uxUsers_CommandCellClick", grid, New Telerik.WinControls.UI.GridViewCellEventArgs(row, grid.Columns("Edit"), Nothing))
                End Using
                ' Available is read instead of Visible, because Visible is False for every item on
                ' a form that was never shown, while Available reports the item's own setting.
                Return {$"options {bar.Items("ID_PasswordOptions").Available}, disable security {bar.Items("ID_DisableSecurity").Available}", $"edit {account}: {String.Join(", ", opened)}"}
            End Using
        End Function

        ''' <summary>A user's settings as the dialog loads them, after pressing its enable/disable button when asked.</summary>
        Public Function UserSettings(email As String, toggle As Boolean) As String
            ' emailAddress is set in the initializer, so it is already in place when the tree view
            ' and then the user's details are loaded.
            Using form As New frmSecurityUserSettings With {.emailAddress = email}
                Invoke(form, "LoadTreeviewControl")
                Invoke(form, "LoadUserDetails")
                ' Answering wraps the handler, since pressing the button may raise a message. The
                ' caption read afterwards shows the new state: in the test it changes from Disable
                ' User to Enable User, and unlock stays False both times.
                If toggle Then Answering(Sub() Invoke(form, "btnEnableDisableUser_Click", form, EventArgs.Empty))
                Return $"{form.txtFirstName.Text} {form.txtLastName.Text}: {form.btnEnableDisableUser.Text}, unlock {form.uxUnlockUser.Enabled}"
            End Using
        End Function

        ''' <summary>frmDocumentType for a folder: each document with its type; the first gets typeId when given.</summary>
        Public Function DocumentTypes(folder As String, typeId As Integer) As String()
            Using form As New frmDocumentType With {.FolderSelected = folder}
                Invoke(form, "frmDocumentType_Load", form, EventArgs.Empty)
                Dim grid = CType(Member(form, "uxDocuments"), Telerik.WinControls.UI.RadGridView)
                ' The test writes two files, a.pdf and b.pdf, into the folder, and each appears as
                ' one DocumentConfig here.
                Dim docs = CType(grid.DataSource, List(Of DocumentConfig))
                If typeId <> 0 Then
                    ' The row changed is the one whose name sorts lowest (a.pdf in the test), so
                    ' the choice doesn't depend on the grid's row order.
                    Dim first = grid.Rows.First(Function(r) CType(r.DataBoundItem, DocumentConfig).documentName = docs.Min(Function(d) d.documentName))
                    CType(first.DataBoundItem, DocumentConfig).lkpDocumentID = typeId
                    ' Setting the id on the bound item is followed by the end-edit handler for
                    ' column 1, as after an edit in the grid. The test's third call, made with
                    ' typeId 0, still shows the type, so the change is kept across loads.
                    Invoke(form, "uxDocuments_CellEndEdit", grid, New Telerik.WinControls.UI.GridViewCellEventArgs(first, grid.Columns(1), Nothing))
                End If
                ' Column 1's combo source pairs each type id with its name; the names are looked
                ' up here by id.
                Dim types = CType(CType(grid.Columns(1), Telerik.WinControls.UI.GridViewComboBoxColumn).DataSource, List(Of KeyValuePair(Of Integer, String)))
                ' An id with no match gives Nothing from FirstOrDefault, which prints as nothing.
                ' So an untyped document comes out as "a.pdf " with a trailing space, and with id
                ' 2 as "a.pdf Survey".
                Return docs.OrderBy(Function(d) d.documentName).Select(Function(d) $"{d.documentName} {types.Where(Function(t) t.Key = d.lkpDocumentID).Select(Function(t) t.Value).FirstOrDefault()}").ToArray()
            End Using
        End Function

        ''' <summary>Speed Text sent to a typed number without a file note; the dialog's message after.</summary>
        Public Function SendText(phone As String, text As String) As String
            Using form As New SpeedText
                CType(Member(form, "txtOtherPhone"), Control).Text = phone
                CType(Member(form, "txtMessage"), Control).Text = text
                ' The send handler gets btnSendNoFileNotes as its sender, as a click on that
                ' button would give it. The result is what ErrMessage shows afterwards, "Message
                ' Sent Successfully!" when the send succeeds.
                Invoke(form, "btnSend_Click", Member(form, "btnSendNoFileNotes"), EventArgs.Empty)
                Return CType(Member(form, "ErrMessage"), Control).Text
            End Using
        End Function

        ''' <summary>frmErnstRates loaded for a file with its master record and no property rows, or the other way round: the captions of the messages shown, each closed.</summary>
        Public Function ErnstRatesMessages(master As Boolean) As String()
            ' The paths are read back from the globals Start set, so this method and
            ' ErnstRatesPages need Start first.
            Dim paths = CType(GetType(StartProgram).Assembly.GetType("IxmeFen.Closers_Choice_Public_Variables").GetField("dataPath").GetValue(Nothing), welteTix.DataPaths)
            Dim files As New CcMasterDAL(paths.DatabasesPath, engine)
            ' True adds only a blank master record for CC-1, and False adds only a property row in
            ' state FL through PropertyBLL. The tests expect one message, " File CC-1", for the
            ' first case and none for the second.
            If master Then
                files.AddRecord(files.Initialize_Field_Values(), "CC-1")
            Else
                Dim prop = New PropertyDAL(paths.DatabasesPath, engine).Initialize_Field_Values()
                prop.PROPSTATE = "FL"
                Call New CALMENO.BLL.PropertyBLL(paths.DatabasesPath, engine).UpdateRecord(prop, "CC-1")
            End If
            Dim shown As New List(Of String)
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            Using closer As New Timer With {.Interval = 50}
                AddHandler closer.Tick, Sub()
                                            ' Only visible new forms other than frmErnstRates
                                            ' itself are taken, so the captions recorded are those
                                            ' of messages that were actually shown.
                                            For Each f In Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(o) TypeOf o IsNot frmErnstRates AndAlso o.Visible).ToList()
                                                shown.Add(f.Text)
                                                f.Close()
                                            Next
                                        End Sub
                closer.Start()
                ' The file number is set to CC-1 again, the number the records above were added
                ' under.
                FileInfo.Instance.CurrentFileNo = "CC-1"
                Using form As New frmErnstRates
                    Invoke(form, "ErnstRates_Load", form, EventArgs.Empty)
                End Using
            End Using
            Return shown.ToArray()
        End Function

        ''' <summary>frmErnstRates loaded for a settlement-statement file (USENEWHUD 1) whose only recording row is a 3-page deed: the deed, mortgage and release pages shown.</summary>
        Public Function ErnstRatesPages() As String
            Dim paths = CType(GetType(StartProgram).Assembly.GetType("IxmeFen.Closers_Choice_Public_Variables").GetField("dataPath").GetValue(Nothing), welteTix.DataPaths)
            Dim files As New CcMasterDAL(paths.DatabasesPath, engine)
            Dim closing = files.Initialize_Field_Values()
            ' The master record gets USENEWHUD 1. The only charge row is SITMNO 1202 with SITMSUB
            ' "D" and 3 pages, for which the test expects '3' deed pages and empty mortgage and
            ' release pages.
            closing.USENEWHUD = 1
            files.AddRecord(closing, "CC-1")
            Dim prop = New PropertyDAL(paths.DatabasesPath, engine).Initialize_Field_Values()
            prop.PROPSTATE = "FL"
            Call New CALMENO.BLL.PropertyBLL(paths.DatabasesPath, engine).UpdateRecord(prop, "CC-1")
            Dim charges As New SetlChrgsDAL(paths.DatabasesPath, engine)
            Dim deed = charges.Initialize_Field_Values()
            deed.SITMFILENO = "CC-1" : deed.SITMNO = 1202 : deed.SITMSUB = "D" : deed.SITMPAGES = 3
            charges.AddRecord(deed)
            FileInfo.Instance.CurrentFileNo = "CC-1"
            Using form As New frmErnstRates
                Invoke(form, "ErnstRates_Load", form, EventArgs.Empty)
                ' Each text is wrapped in quotes so that an empty box still shows up, giving "'3',
                ' '', ''".
                Return String.Join(", ", {"txtPgesDeed", "txtPgesMtg", "txtReleasePages"}.Select(Function(n) $"'{CType(Member(form, n), Control).Text}'"))
            End Using
        End Function

        ''' <summary>frmLabelPrinter loaded without a selected card: its sheet's rows and first label.</summary>
        Public Function LabelSheet() As String
            Using form As New frmLabelPrinter
                Invoke(form, "frmLabelPrinter_Load", form, EventArgs.Empty)
                ' The first table of the label document: its row count follows the 15-row template
                ' the test uploads, and cell (1, 1) is read as the first label.
                Dim sheet = CType(Member(form, "TextControl1"), TXTextControl.TextControl).Tables.GetItem(0)
                Return $"{sheet.Rows.Count} rows, first label '{sheet.Cells.GetItem(1, 1).Text}'"
            End Using
        End Function

        Public Sub Finish()
            ' Closes the engine Start opened; each test calls this last.
            engine.FinishCodebase()
        End Sub
    End Class

    ''' <summary>
    ''' Client 7 with number 1007 and an Administrator of that client are put in backEnd before
    ''' Start, which fetches the client by number. Tests put further records afterwards, for forms
    ''' that read them later.
    ''' </summary>
    Private Shared Function Started(backEnd As BackEndStandIn) As IxmeFenJob
        backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
        backEnd.Put("users", "ann@example.com", "{ ""Email"": ""ann@example.com"", ""Password"": ""pw"", ""Active"": true, ""ClientID"": 7, ""Role"": ""Administrator"", ""FirstName"": ""Ann"", ""LastName"": ""Closer"" }")
        Dim job = backEnd.Job(Of IxmeFenJob)()
        job.Start(backEnd.Company)
        Return job
    End Function

    <Fact>
    Public Sub AUserAddedIsListedForTheClientAndCanBeDisabled()
        Using backEnd As New BackEndStandIn(5196)
            Dim job = Started(backEnd)
            job.AddUser("bob@example.com", "Bob", "Baker", "User")
            ' The user from Started comes first and the added user second, each as e-mail, full
            ' name and role.
            Assert.Equal({"ann@example.com Ann Closer Administrator", "bob@example.com Bob Baker User"}, job.Users())
            ' A new user starts enabled, so the button offers Disable User. In the next call, the
            ' caption read after pressing the button is Enable User.
            Assert.Equal("Bob Baker: Disable User, unlock False", job.UserSettings("bob@example.com", False))
            Assert.Equal("Bob Baker: Enable User, unlock False", job.UserSettings("bob@example.com", True))
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub APlainUserSeesNoSecurityOptionsAndCannotEditAnAdministrator()
        Using backEnd As New BackEndStandIn(5733)
            Dim job = Started(backEnd)
            backEnd.Put("users", "bob@example.com", "{ ""Email"": ""bob@example.com"", ""Password"": ""pw"", ""Active"": true, ""ClientID"": 7, ""Role"": ""User"", ""FirstName"": ""Bob"", ""LastName"": ""Baker"" }")
            ' The same account is edited twice: as a plain user, who gets only a message form, and
            ' as the administrator, who gets the settings form.
            Assert.Equal({"options False, disable security False", "edit ann@example.com: MessageBoxForm"}, job.SecurityUsers("bob@example.com", "ann@example.com"))
            Assert.Equal({"options True, disable security True", "edit ann@example.com: frmSecurityUserSettings"}, job.SecurityUsers("ann@example.com", "ann@example.com"))
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub ADocumentsTypeIsKeptForTheClient()
        Using backEnd As New BackEndStandIn(5197)
            backEnd.Put("documenttypes", "1", "{ ""lkpDocumentID"": 1, ""DocumentType"": ""Deed"" }")
            backEnd.Put("documenttypes", "2", "{ ""lkpDocumentID"": 2, ""DocumentType"": ""Survey"" }")
            Dim folder = Path.Combine(backEnd.Store, "docs")
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "a.pdf"), "a")
            File.WriteAllText(Path.Combine(folder, "b.pdf"), "b")
            Dim job = Started(backEnd)
            ' First call: nothing typed yet. Second call: a.pdf set to id 2, which is Survey.
            ' Third call: a fresh load with typeId 0 still shows Survey for a.pdf, and b.pdf stays
            ' untyped.
            Assert.Equal({"a.pdf ", "b.pdf "}, job.DocumentTypes(folder, 0))
            Assert.Equal({"a.pdf Survey", "b.pdf "}, job.DocumentTypes(folder, 2))
            Assert.Equal({"a.pdf Survey", "b.pdf "}, job.DocumentTypes(folder, 0))
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub ErnstRatesForAFileWithoutAPropertySaysSoAndCloses()
        Using backEnd As New BackEndStandIn(5736)
            Dim job = Started(backEnd)
            backEnd.Put("collabcredentials", "1", "{ ""ClientID"": 7, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""Ernst"", ""CollabUserName"": ""annErnst"", ""CollabPassword"": ""pw"" }")
            ' The one message caption has a leading space before the file number.
            Assert.Equal({" File CC-1"}, job.ErnstRatesMessages(True))
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub ErnstRatesOpensForAFileWithoutAMasterRecord()
        Using backEnd As New BackEndStandIn(5954)
            Dim job = Started(backEnd)
            backEnd.Put("collabcredentials", "1", "{ ""ClientID"": 7, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""Ernst"", ""CollabUserName"": ""annErnst"", ""CollabPassword"": ""pw"" }")
            Assert.Empty(job.ErnstRatesMessages(False))
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub ErnstRatesOpensForASettlementFileWithoutAMortgageOrReleaseRecordingRow()
        Using backEnd As New BackEndStandIn(5955)
            Dim job = Started(backEnd)
            backEnd.Put("collabcredentials", "1", "{ ""ClientID"": 7, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""Ernst"", ""CollabUserName"": ""annErnst"", ""CollabPassword"": ""pw"" }")
            Assert.Equal("'3', '', ''", job.ErnstRatesPages())
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub LabelsWithoutASelectedCardLayOutAnEmptySheet()
        ' The blob server gets 5737 and backEnd gets 5738 plus the blob server's port.
        Using blobs As New Azurite(5737), backEnd As New BackEndStandIn(5738, blobs.Port)
            ' The 5266 sheet (the default label type): a table of 15 rows by 2, kept with the templates.
            Dim template = Path.Combine(backEnd.Store, "5266.doc")
            Using sheet As New TXTextControl.ServerTextControl
                sheet.Create()
                sheet.Tables.Add(15, 2, 1)
                sheet.Save(template, TXTextControl.StreamType.WordprocessingML)
            End Using
            ' The 15-by-2 template goes to the blob server under Templates/5266.doc, and
            ' LabelSheet reports 15 rows from it.
            blobs.Upload("Templates/5266.doc", template)
            Dim job = Started(backEnd)
            Assert.Equal("15 rows, first label ''", job.LabelSheet())
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub SpeedTextSendsAndTheMessageIsKept()
        Using backEnd As New BackEndStandIn(5198)
            Dim job = Started(backEnd)
            Assert.Equal("Message Sent Successfully!", job.SendText("5551234567", "Closing moved to Friday"))
            ' The sent message is read back from backEnd's store as textmessages/1.json, with the
            ' client number 1007 that Start put in FileInfo.
            Dim sent = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(backEnd.Store, "textmessages", "1.json")))
            Assert.Equal({"Closing moved to Friday", "5551234567", "1007"}, {CStr(sent("Message")), CStr(sent("SendToPhoneNumbers")(0)), CStr(sent("ClientNumber"))})
            job.Finish()
        End Using
    End Sub

End Class
