' Runs the services-gateway and partner forms against a seeded copy of a company's data and checks
' what they show. Each test either goes through InBackEnd or builds a PartnerFormHost. Both create
' a GatewayJob in another application domain, then call Open and one job method, and only then the
' test asserts. A job method builds a form, uses reflection to reach its private controls, workers
' and handlers, and returns a pipe-joined string for the test to compare. The UI is driven by a
' Windows Forms timer whose ticks run while ShowDialog or Application.DoEvents pumps messages. The
' timer reads the form and closes any extra windows, and closing the form is what lets the
' blocking call return.
Imports System.ComponentModel
Imports System.Reflection
Imports welteTix
Imports welteTix.Models.Credentials
Imports Telerik.WinControls.UI
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines
Imports Form = System.Windows.Forms.Form

''' <summary>
''' 010's services gateway and partner forms on a file of a copy of data/Company (CC-1001: closing
''' 05/20/2026, property 12 Oak Lane Unit 3, Springfield, Florida). Forms that call the back end run in
''' a domain pointed at bin/BackEnd.exe (BackEndDomain); every message box is closed by a timer.
''' </summary>
<Collection("Forms")>
Public Class GatewayTests

    ''' <summary>Runs in the test's domain or the back end's: the forms' jobs, each answering "name|value|...".</summary>
    Public Class GatewayJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Folder of the company copy, set by Open. Every path the job builds is this plus "DATA\",
        ''' so it must end in a separator. VB is case-insensitive, so the lower-case company used
        ''' below is this field.
        ''' </summary>
        Protected Company As String
        ''' <summary>
        ''' Shared by every DAL and form the job creates; it stays Nothing until Open runs, so Open
        ''' must come first.
        ''' </summary>
        Protected Engine As DbRoutines
        ''' <summary>
        ''' Handed to each form as its credentials; its user name is the same string Args passes
        ''' last and the title-search test expects in its email field.
        ''' </summary>
        Private ReadOnly ann As New LinkCredentials With {.userName = "ann@example.com", .userPassword = "s3cret"}

        ''' <summary>
        ''' Seeds exactly one closing record and one property record, both keyed to the file number
        ''' that Args passes second. Calling it twice on one company would add a second pair.
        ''' </summary>
        Public Sub Open(companyFolder As String)
            Company = companyFolder
            engine = New DbRoutines
            engine.InitializeCodebase(company & "DATA\")
            Dim files As New CcMasterDAL(company & "DATA\", engine)
            Dim closing = files.Initialize_Field_Values()
            ' The only field set on the closing record; the rest keep the values
            ' Initialize_Field_Values gave.
            closing.CLOSEDATE = #5/20/2026#
            files.AddRecord(closing, "CC-1001")
            Dim properties As New PropertyDAL(company & "DATA\", engine)
            Dim prop = properties.Initialize_Field_Values()
            ' The title-search test expects the street's leading number and the rest of the
            ' street, without the unit, in two separate fields. The survey test expects the
            ' county.
            prop.PROPSTREET = "12 Oak Lane Unit 3" : prop.PROPCITY = "Springfield" : prop.PROPSTATE = "Florida" : prop.PROPCOUNTY = "Leon" : prop.PROPZIP = "32301"
            properties.AddRecord(prop, "CC-1001")
        End Sub

        ''' <summary>
        ''' Rebuilt on each read from Company, so it always reflects the folder Open was given. The
        ''' order is client number, file number, data path, an empty entry, then the user name.
        ''' </summary>
        Private ReadOnly Property Args As String()
            Get
                Return {"1001", "CC-1001", company & "DATA\", "", "ann@example.com"}
            End Get
        End Property

        ''' <summary>
        ''' Designer controls declared WithEvents are properties in VB, hence GetProperty. If the
        ''' name is not found, GetProperty returns Nothing and the GetValue call throws
        ''' NullReferenceException.
        ''' </summary>
        Private Shared Function Member(owner As Object, name As String) As Object
            Return owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner)
        End Function

        ''' <summary>
        ''' Runs action; every other window that opens meanwhile is closed, and once a T shows and its
        ''' background workers are done (the domain can't be unloaded under a busy one), look is asked
        ''' (each tick, for 20 seconds) until it answers; then the T is closed.
        ''' </summary>
        Private Shared Function Seen(Of T As Form)(action As Action, look As Func(Of T, String)) As String
            ' A look that returns Nothing means "not ready"; Seen asks again on the next tick
            ' until it gets a value or the deadline passes.
            Dim answer As String = Nothing
            ' Fixed once before the action starts, so the 20 seconds cover the whole run, loading
            ' included.
            Dim deadline = Now.AddSeconds(20)
            Using timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick,
                    Sub()
                        ' ToList takes a snapshot, because closing a form inside the loop changes
                        ' OpenForms.
                        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                            If TypeOf f Is T Then
                                ' Only fields declared on the form's own type are found; private
                                ' fields of base classes are not returned by GetFields.
                                Dim busy = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(w) w.FieldType Is GetType(BackgroundWorker)).
                                    Any(Function(w) CType(w.GetValue(f), BackgroundWorker).IsBusy)
                                ' Look is called on the UI thread, inside the tick, so it may
                                ' touch controls and invoke handlers directly.
                                If answer Is Nothing AndAlso Not busy Then answer = look(CType(f, T))
                                ' Once answered or past the deadline the T is closed, which ends
                                ' its ShowDialog. Past the deadline answer stays Nothing, and Seen
                                ' returns Nothing.
                                If answer IsNot Nothing OrElse Now > deadline Then f.Close()
                            ElseIf f.Modal Then
                                f.Close()
                            End If
                        Next
                    End Sub
                ' Started before the action because the action blocks in a modal loop, and only
                ' the ticks end it.
                timer.Start()
                action()
            End Using
            Return answer
        End Function

        ''' <summary>Shows the form, answering once look does, as a modal partner form is shown.</summary>
        Private Shared Function Shown(Of T As Form)(form As T, look As Func(Of T, String)) As String
            ' ShowDialog blocks until a tick of Seen closes the form.
            Return Seen(Of T)(Sub() form.ShowDialog(), look)
        End Function

        ''' <summary>
        ''' The back end's stand-in knows no PropLogix order types: once the form has loaded, the list
        ''' PropLogix gives is handed to it as its worker hands it on.
        ''' </summary>
        Public Function CurativeOrderType() As String
            ' Keys are the texts shown, values are what the dropdown selects. The test expects the
            ' value paired with the second entry.
            Dim orderTypes As New Dictionary(Of String, String) From {{"Lien Search", "1"}, {"Title Curative", "33"}}
            Using form As New PropLogixLienSearch() With {.PropLogixSelection = 4, .args = Args, .creds = ann, .dbEngine = engine, .partner = "PropLogix"}
                Return Shown(form, Function(f)
                                       ' Calling the private completed handler with this
                                       ' dictionary as its result acts as if the order-types
                                       ' worker had finished with no error and no cancellation.
                                       f.GetType().GetMethod("_orderTypesPropLogix_RunWorkerCompleted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, New RunWorkerCompletedEventArgs(orderTypes, Nothing, False)})
                                       ' CStr of an empty selection is Nothing, so the handler is
                                       ' invoked again on the next tick until something is
                                       ' selected.
                                       Return CStr(CType(Member(f, "uxOrderTypesDropDown"), RadDropDownList).SelectedValue)
                                   End Function)
            End Using
        End Function

        Public Function DocumentDeedPartners() As String
            ' The gateway is never shown: only GetPartners runs, and the command bar it fills is
            ' read directly.
            Using gateway As New MainForm() With {.SelectedSection = "DocumentDeed", .Args = Args, .DbEngine = engine, .CcMasterId = 1, .ClientId = 1, .Creds = ann}
                gateway.GetType().GetMethod("GetPartners", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gateway, {False})
                Dim bar = CType(Member(gateway, "RadCommandBar1"), RadCommandBar)
                ' Flattens rows, then strips, then items, keeping only buttons, and returns their
                ' tooltips in bar order. The test expects exactly one.
                Dim partners = bar.Rows.SelectMany(Function(r) r.Strips).SelectMany(Function(s) s.Items).OfType(Of CommandBarButton)().Select(Function(b) b.ToolTipText)
                Return gateway.Text & "|" & String.Join(",", partners)
            End Using
        End Function

        Public Function EliteSurveyOrderTypes() As String
            ' Saved for client 1, the same ClientId the gateway is given below.
            APIFunctions.SaveStoredCredentials(1, ann, New StoredCredentialResponse With {
                .Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annEPR", .CollabPassword = "pw", .APIKey = "key-1"}}, "Elite Property Research")
            Using gateway As New MainForm() With {.SelectedSection = "Survey", .Args = Args, .DbEngine = engine, .CcMasterId = 1, .ClientId = 1, .Creds = ann}
                ' Invokes the survey button's click handler with a made-up button whose tooltip
                ' picks the partner; Seen then waits for the survey form it opens.
                Return Seen(Of EPRSurvey)(
                    Sub() gateway.GetType().GetMethod("btnSurvey_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gateway, {New CommandBarButton With {.ToolTipText = "EliteSurvey1"}, EventArgs.Empty}),
                    Function(survey)
                        Dim orderTypes = CType(Member(survey, "uxOrderTypesDropDown"), RadDropDownList).Items
                        ' An empty list means the order types haven't arrived yet, so Nothing
                        ' makes Seen ask again. The test expects the single text "Survey".
                        Return If(orderTypes.Count = 0, Nothing, String.Join(",", orderTypes.Select(Function(i) i.Text)))
                    End Function)
            End Using
        End Function

        ''' <summary>
        ''' The survey form's property lookup comes back with no record, as for a file without a
        ''' property: answers whether the lookup is running again (which keeps the form from closing).
        ''' </summary>
        Public Function EliteSurveyWithoutProperty() As String
            APIFunctions.SaveStoredCredentials(1, ann, New StoredCredentialResponse With {
                .Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annEPR", .CollabPassword = "pw", .APIKey = "key-1"}}, "Elite Property Research")
            Using gateway As New MainForm() With {.SelectedSection = "Survey", .Args = Args, .DbEngine = engine, .CcMasterId = 1, .ClientId = 1, .Creds = ann}
                Return Seen(Of EPRSurvey)(
                    Sub() gateway.GetType().GetMethod("btnSurvey_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gateway, {New CommandBarButton With {.ToolTipText = "EliteSurvey1"}, EventArgs.Empty}),
                    Function(survey)
                        ' A Nothing result is what the handler receives when the lookup found no
                        ' property record.
                        survey.GetType().GetMethod("_propertyThread_RunWorkerCompleted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(survey, {Nothing, New RunWorkerCompletedEventArgs(Nothing, Nothing, False)})
                        ' Read right after the handler returns: busy means the handler started the
                        ' property worker again.
                        Return If(CType(Member(survey, "_propertyThread"), BackgroundWorker).IsBusy, "looking again", "left empty")
                    End Function)
            End Using
        End Function

        Public Function PropLogixSurvey() As String
            Using form As New PropLogixSurvey With {.args = Args, .creds = ann, .dbEngine = engine, .partner = "PropLogix"}
                Return Shown(form, Function(f)
                                       ' An empty street means the form hasn't filled its fields
                                       ' from the file yet, so the look is retried.
                                       Dim street = Member(f, "uxStreetTextBox").Text
                                       If street = "" Then Return Nothing
                                       ' Title, street, county, need-by date as MM/dd/yyyy, and
                                       ' the title-commitment file name are joined in that order.
                                       ' The test expects the file name to still be on its
                                       ' placeholder.
                                       Return String.Join("|", f.Text, street, Member(f, "uxCountyTextBox").Text,
                                                          CType(Member(f, "uxNeedBy"), RadDateTimePicker).Value.ToString("MM/dd/yyyy"), Member(f, "uxTitleCommitFileName").Text)
                                   End Function)
            End Using
        End Function

        ''' <summary>
        ''' The file's buyer and seller share a name (a transfer to oneself): the last four digits typed
        ''' for the party picked in Clear2Go's list; answers each party's type and the digits it holds.
        ''' </summary>
        Public Function Clear2GoDigitsOfTheSecondOfTwoNamesakes() As String
            ' Adds a buyer and a seller, both first in their order and with the same name, on top
            ' of the parties already in the sample data.
            Dim parties As New BsInfoDAL(Company & "DATA\", Engine)
            For Each flag In {"B", "S"}
                Dim person = parties.Initialize_Field_Values()
                person.BSFLAG = flag : person.BSORDER = 1 : person.BSFIRST = "Pat" : person.BSLASTNAME = "Lee" : person.BSNAME = "Pat Lee"
                parties.AddRecord(person, "CC-1001")
            Next
            ' Given only args and the engine, no credentials.
            Using form As New RennoMexClear2Gofrm With {.args = Args, .dbEngine = Engine}
                Return Shown(form, Function(f)
                                       Dim grid = CType(Member(f, "rgBuyersSellers"), RadGridView)
                                       ' Fewer than two rows means the parties aren't loaded yet.
                                       If grid.Rows.Count < 2 Then Return Nothing
                                       ' Only the second row stays selected, so the update goes to
                                       ' it; in the expected answer that row is the seller.
                                       grid.Rows(0).IsSelected = False
                                       grid.Rows(1).IsSelected = True
                                       Member(f, "txtSSN").Text = "4321"
                                       CType(Member(f, "btnUpdateSSN"), RadButton).PerformClick()
                                       ' Each entry is "TYPE:digits". The expected answer leaves
                                       ' the buyer's digits empty and gives the seller the typed
                                       ' ones.
                                       Return String.Join("|", f.SSNs.Select(Function(p) p.TYPE & ":" & p.SSN))
                                   End Function)
            End Using
        End Function

        Public Function JalsaLorTitleSearch() As String
            ' The look never returns Nothing, so it answers on the first tick on which none of the
            ' form's workers is busy.
            Using form As New JalsaLorTitleSearch With {.args = Args, .creds = ann, .dbEngine = engine, .partner = "JALROVIO"}
                Return Shown(form, Function(f) String.Join("|", f.Text, Member(f, "txtStreetNum").Text, Member(f, "txtStreetName").Text, Member(f, "txtCity").Text,
                                                           Member(f, "uxEmail").Text, CType(Member(f, "uxNeedByDatePicker"), RadDateTimePicker).Value.ToString("MM/dd/yyyy")))
            End Using
        End Function

        ''' <summary>The back-title tab opened while the form's first firm load still runs: the error the tab raised, if any, once every load has ended.</summary>
        Public Function JalsaLorBackTitleOpenedWhileFirmsLoad() As String
            Using form As New JalsaLorTitleSearch With {.args = Args, .creds = ann, .dbEngine = engine, .partner = "JALROVIO"}
                Dim failure = ""
                ' Uses Answering rather than Seen. Show returns at once, so the tab change below
                ' happens while the first firm load is still running.
                PartnerFormHost.Answering(form, Sub()
                                                    form.Show()
                                                    Try
                                                        ' An InvalidOperationException here, such as one
                                                        ' from starting a busy worker, is kept as the
                                                        ' answer. Any other exception escapes.
                                                        CType(Member(form, "uxTabs"), RadPageView).SelectedPage = CType(Member(form, "uxTabBackTitle"), RadPageViewPage)
                                                    Catch ex As InvalidOperationException
                                                        failure = ex.Message
                                                    End Try
                                                    Dim loads = CType(Member(form, "_loadFirmOfficeThread"), BackgroundWorker)
                                                    ' Pumping messages lets the worker's completion run
                                                    ' on the UI thread and lets Answering close any
                                                    ' message boxes before the form is disposed.
                                                    While loads.IsBusy
                                                        Application.DoEvents()
                                                    End While
                                                End Sub)
                Return failure
            End Using
        End Function

        ''' <summary>
        ''' A second firm picked on the title search tab while the offices of the first still load: the error the
        ''' pick raised, if any, and once every load has ended, how many office loads ran and whether the last asked
        ''' for the firm shown.
        ''' </summary>
        Public Function JalsaLorFirmPickedWhileOfficesLoad() As String
            Using form As New JalsaLorTitleSearch With {.args = Args, .creds = ann, .dbEngine = engine, .partner = "JALROVIO"}
                Dim failure = ""
                Dim asked As New List(Of String)
                Dim firms = CType(Member(form, "uxFirm"), RadDropDownList)
                Dim loads = CType(Member(form, "_loadFirmOfficeThread"), BackgroundWorker)
                ' Attached before Show, so every start of the worker with argument "1" is
                ' recorded, with the firm selected at the time DoWork runs.
                AddHandler loads.DoWork, Sub(s, e) If CStr(e.Argument) = "1" Then asked.Add(CStr(firms.SelectedValue))
                PartnerFormHost.Answering(form, Sub()
                                                    form.Show()
                                                    ' Lets the loads started on Show finish before the
                                                    ' picks.
                                                    While loads.IsBusy
                                                        Application.DoEvents()
                                                    End While
                                                    Try
                                                        ' Two picks in a row: the first starts an office
                                                        ' load, and the second comes while that load is
                                                        ' still running.
                                                        firms.SelectedIndex = 1
                                                        firms.SelectedIndex = 0
                                                    Catch ex As InvalidOperationException
                                                        failure = ex.Message
                                                    End Try
                                                    Dim deadline = Now.AddSeconds(10)
                                                    ' Keeps pumping until the worker is idle and a
                                                    ' second recorded load has run, or until 10 seconds
                                                    ' pass. A load started only after the first one ends
                                                    ' is therefore still waited for.
                                                    While loads.IsBusy OrElse (asked.Count < 2 AndAlso Now < deadline)
                                                        Application.DoEvents()
                                                    End While
                                                End Sub)
                ' The error text, the number of recorded loads, and whether the last recorded firm
                ' equals the firm shown. The test expects "|2|True".
                Return failure & "|" & asked.Count & "|" & (asked.LastOrDefault() = CStr(firms.SelectedValue)).ToString()
            End Using
        End Function

        ''' <summary>The second firm picked on the back-title tab: the firms the office loads asked for (as the back end answers them) and the firm shown.</summary>
        Public Function JalsaLorBackTitleFirmPicked() As String
            Using form As New JalsaLorTitleSearch With {.args = Args, .creds = ann, .dbEngine = engine, .partner = "JALROVIO"}
                Dim asked As New List(Of String)
                Dim firms = CType(Member(form, "uxBTFirm"), RadDropDownList)
                Dim loads = CType(Member(form, "_loadFirmOfficeThread"), BackgroundWorker)
                ' Reads e.Result, so it sees a value only if a handler added before it has set
                ' one; handlers run in the order they were added. A result of another type adds
                ' Nothing, which String.Join writes as an empty entry.
                AddHandler loads.DoWork, Sub(s, e) If CStr(e.Argument) = "1" Then asked.Add(TryCast(e.Result, JALROVIOBusTransResponse)?.firmID)
                PartnerFormHost.Answering(form, Sub()
                                                    ' Each step waits for the worker to go idle, so the
                                                    ' tab change and the pick each start at most their
                                                    ' own load.
                                                    Dim settle = Sub()
                                                                     While loads.IsBusy
                                                                         Application.DoEvents()
                                                                     End While
                                                                 End Sub
                                                    form.Show()
                                                    settle()
                                                    CType(Member(form, "uxTabs"), RadPageView).SelectedPage = CType(Member(form, "uxTabBackTitle"), RadPageViewPage)
                                                    settle()
                                                    firms.SelectedIndex = 1
                                                    settle()
                                                End Sub)
                ' The test's "20|20" means a single recorded load, which asked for firm 20, and
                ' that 20 is the firm shown.
                Return String.Join(",", asked) & "|" & CStr(firms.SelectedValue)
            End Using
        End Function

        ''' <summary>A NotaryLoop order's update form opened when its saved documents can't be had: how many messages it showed.</summary>
        Public Function NotaryLoopUpdateWithoutSavedDocuments() As String
            Using form As New NotaryLoopUpdate With {.args = Args, .creds = ann, .docsInCloud = True, .clientId = 1, .ccMasterId = 1, .orderID = "1", .Command = "Update"}
                ' Show returns at once. The count is the number of other windows Answering closed
                ' while the form loaded.
                Return CStr(PartnerFormHost.Answering(form, Sub() form.Show()).Count)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' GatewayJob derives from MarshalByRefObject, so job calls cross into the back end's domain
    ''' through a proxy, and only their string results come back. The domain is disposed once the
    ''' job returns.
    ''' </summary>
    Private Shared Function InBackEnd(port As Integer, job As Func(Of GatewayJob, String), Optional startBackEnd As Boolean = True) As String
        Using backEnd As New BackEndDomain(port, startBackEnd)
            Dim gateway = backEnd.Job(Of GatewayJob)()
            gateway.Open(backEnd.Company)
            Return job(gateway)
        End Using
    End Function

    ''' <summary>
    ''' The class's xUnit collection runs its tests one at a time, which is why tests can reuse a
    ''' port such as 5286.
    ''' </summary>
    <Fact>
    Public Sub PropLogixTitleCurativeIsOrderedAsTheCurativeOrderType()
        ' The value paired with the second entry of the list the job hands the form.
        Assert.Equal("33", InBackEnd(5286, Function(job) job.CurativeOrderType()))
    End Sub

    <Fact>
    Public Sub TheDocumentDeedSectionOffersReQuire()
        ' Runs with no back end started; GetPartners still yields exactly one partner button.
        Assert.Equal("Services Gateway - Document Deed Partners (CC-1001)|reQuire", InBackEnd(5285, Function(job) job.DocumentDeedPartners(), False))
    End Sub

    <Fact>
    Public Sub EliteSurveyOpensTheSurveyFormOnItsOrderType()
        Assert.Equal("Survey", InBackEnd(5286, Function(job) job.EliteSurveyOrderTypes()))
    End Sub

    <Fact>
    Public Sub EliteSurveyLeavesTheAddressEmptyWhenTheFileHasNoProperty()
        ' "left empty" means the completed handler, given no record, did not start the property
        ' lookup again.
        Assert.Equal("left empty", InBackEnd(6091, Function(job) job.EliteSurveyWithoutProperty()))
    End Sub

    <Fact>
    Public Sub PropLogixSurveyOpensOnTheFilesPropertyAndDates()
        Assert.Equal("Services Gateway - Survey (PropLogix) - CC-1001|12 Oak Lane Unit 3|Leon|05/17/2026|-- Please Select --",
                     InBackEnd(5286, Function(job) job.PropLogixSurvey()))
    End Sub

    <Fact>
    Public Sub Clear2GoPutsTheDigitsOnThePartyPickedWhenBuyerAndSellerShareAName()
        ' The first grid row keeps no digits; the second, the seller, gets the four typed.
        Assert.Equal("Buyer 1:|Seller 1:4321", InBackEnd(6801, Function(job) job.Clear2GoDigitsOfTheSecondOfTwoNamesakes(), False))
    End Sub

    <Fact>
    Public Sub JalsaLorTitleSearchOpensOnTheFilesStreetAndNeedByDate()
        Assert.Equal("Services Gateway - Title Search (JALROVIO) - CC-1001|12|Oak Lane|Springfield|ann@example.com|05/17/2026",
                     InBackEnd(5286, Function(job) job.JalsaLorTitleSearch()))
    End Sub

    <Fact>
    Public Sub NotaryLoopUpdateSaysSoWhenItsSavedDocumentsCannotBeLoaded()
        ' No back end listens on the port: the cloud documents' lookup fails, and the form says so once.
        Assert.Equal("1", InBackEnd(6915, Function(job) job.NotaryLoopUpdateWithoutSavedDocuments(), False))
    End Sub

    <Fact>
    Public Sub JalsaLorBackTitleOpenedWhileTheFirmsLoadStartsNoSecondLoad()
        ' An empty string means the tab change raised no InvalidOperationException.
        Assert.Equal("", InBackEnd(6887, Function(job) job.JalsaLorBackTitleOpenedWhileFirmsLoad()))
    End Sub

    ''' <summary>JALROVIO's credentials, two firms and an office in the host's store; the gateway job opened on its company.</summary>
    Private Shared Function JalrovioFirms(host As PartnerFormHost) As GatewayJob
        host.Put("collabcredentials", "1", "{""ClientID"": 1, ""UserID"": ""ann@example.com"", ""CollabAgentName"": ""JALROVIO"", ""CollabUserName"": ""ann-j"", ""CollabPassword"": ""pw""}")
        host.Put("partnerlists", "firms", "{""Partner"": ""JALROVIO"", ""List"": ""Firms"", ""Items"": {""FL"": {""10"": ""Bay Title"", ""20"": ""Gulf Title""}}}")
        host.Put("partnerlists", "offices", "{""Partner"": ""JALROVIO"", ""List"": ""Offices"", ""Items"": {""FL"": {""offices"": {""101"": ""Tampa""}, ""underWriters"": {""FNT"": ""Fidelity National""}}}}")
        Dim job = host.Job(Of GatewayJob)()
        ' With Company "/ENTERPRISETESTS/<id>/", this gives "/ENTERPRISETESTS/<id>\", to which
        ' Open appends "DATA\".
        job.Open(host.Company.TrimEnd("/"c) & "\")
        Return job
    End Function

    <Fact>
    Public Sub JalsaLorFirmPickedWhileTheOfficesLoadLoadsItsOfficesOnceThatLoadEnds()
        Using host As New PartnerFormHost(7657)
            Dim job = JalrovioFirms(host)
            ' No error, two office loads recorded, and the last of them asked for the firm now
            ' shown.
            Assert.Equal("|2|True", job.JalsaLorFirmPickedWhileOfficesLoad())
        End Using
    End Sub

    <Fact>
    Public Sub JalsaLorBackTitleFirmPickedLoadsThatFirmsOffices()
        Using host As New PartnerFormHost(7658)
            Dim job = JalrovioFirms(host)
            ' The title search tab keeps its firm, 10.
            Assert.Equal("20|20", job.JalsaLorBackTitleFirmPicked())
        End Using
    End Sub
End Class
