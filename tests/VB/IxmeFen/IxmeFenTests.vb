' Runs 013's dialogs, merge code and maintenance forms against a fresh copy of the sample company
' and checks what they show, return or write. The constructor copies data/Company into a
' GUID-named temp folder, sets the module's shared dataPath, dbEngine and ccApp, and adds file
' CC-1001; Dispose finishes the engine and deletes the copy. A modal dialog is answered by a timer
' that is armed before the call that shows it, since that call blocks until the dialog closes.
' FileInfo.Instance outlives each test, so each test sets what it reads. The two
' MarshalByRefObject jobs run inside a BackEndDomain that sends to a listener on the test's port.
Imports System.Reflection
Imports CALMENO.DAL.DBF
Imports IxmeFen

''' <summary>
''' 013's dialogs as StartProgram opens them, on a temporary copy of the sample company (data/Company):
''' what LoadApplication would set (the company's paths and the DBF engine) is set in 013's module,
''' and a timer fills a dialog and presses its button while it is shown.
''' </summary>
<Collection("Forms")>
Public Class IxmeFenTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit constructs the class once for each test, so every test starts from an untouched copy
    ''' in its own folder.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "ix-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly engine As New DbRoutines

    Public Sub New()
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(IxmeFenTests).Assembly.Location), "..", "data", "Company")
        ' Every file keeps its path below sample: the part after sample's length is appended to
        ' company, so data/Company/DATA/X lands in company/DATA/X.
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = company & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' These are shared fields, so SetValue takes Nothing as its target.
        Dim globals = GetType(StartProgram).Assembly.GetType("IxmeFen.Closers_Choice_Public_Variables")
        Dim paths As New welteTix.DataPaths(company & "\")
        ' The engine is initialized on the company's databases folder before it is handed to the
        ' module and to the DALs.
        Assert.True(engine.InitializeCodebase(paths.DatabasesPath))
        globals.GetField("dataPath").SetValue(Nothing, paths)
        globals.GetField("dbEngine").SetValue(Nothing, engine)
        globals.GetField("ccApp").SetValue(Nothing, New dalreZa.CompanyOptions)
        ' FileInfo.Instance carries over from earlier tests, so the current file is set and
        ' ccMaster is cleared; CC-1001 is the file added below.
        FileInfo.Instance.CurrentFileNo = "CC-1001"
        FileInfo.Instance.ccMaster = Nothing
        Dim files As New CcMasterDAL(paths.DatabasesPath, engine)
        ' A blank record with three fields set: the customer name, the closing date and the sales
        ' price 1500.5, which the merge and template tests read back, for example as $1,500.50.
        Dim closing = files.Initialize_Field_Values()
        closing.CUSTNAME = "Acme Title"
        closing.CLOSEDATE = #5/1/2024#
        closing.SALESPRICE = 1500.5D
        Assert.True(files.AddRecord(closing, "CC-1001"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        engine.FinishCodebase()
        Directory.Delete(company, True)
    End Sub

    ''' <summary>Once the dialog of type T shows, sets the named boxes' text and presses the button.</summary>
    Private Shared Sub WhenShown(Of T As Form)(button As String, ParamArray boxes As String())
        ' Polls every 200 ms on the UI thread; the dialog's own modal loop keeps the ticks coming
        ' while the call that showed it is blocked.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   ' Not shown yet, so it waits for the next tick.
                                   If dialog Is Nothing Then Return
                                   ' Stopped before the dialog is filled, so it is filled and
                                   ' pressed only once.
                                   timer.Stop()
                                   ' boxes holds pairs of control name and text; Find also
                                   ' searches child controls, and the first match is used.
                                   For i = 0 To boxes.Length - 1 Step 2
                                       dialog.Controls.Find(boxes(i), True)(0).Text = boxes(i + 1)
                                   Next
                                   ' The button is read as a property of the dialog, public or
                                   ' not, and must be a RadButton.
                                   CType(dialog.GetType.GetProperty(button, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(dialog), Telerik.WinControls.UI.RadButton).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' No timer is armed for the first call, so with ShowGooglePropAddress False it is expected to
    ''' fail without waiting on the dialog.
    ''' </summary>
    <Fact>
    Public Sub SpeedOrderAnswersWithTheEnteredPropertyAndSellersOnlyForAClientThatOffersIt()
        Dim starter As New StartProgram
        FileInfo.Instance.tblclient = New welteTix.ccLink.tblClient With {.ShowGooglePropAddress = False}
        Assert.False(starter.SpeedOrder(IntPtr.Zero).response.Success)

        FileInfo.Instance.tblclient.ShowGooglePropAddress = True
        ' Once the client offers it, the dialog is filled with a street, city and state and one
        ' seller's first and last name, and then OK is pressed.
        WhenShown(Of SpeedOrder)("cmdOK", "txtPROPSTREET", "12 Main St", "txtPROPCITY", "Newark", "txtPROPSTATE", "NJ",
                                 "txtSellerFirst1", "Sam", "txtSellerLast1", "Seller")
        Dim answer = starter.SpeedOrder(IntPtr.Zero)
        Assert.True(answer.response.Success)
        Assert.Equal({"12 Main St", "Newark", "NJ"}, {answer.prop.sPROPSTREET, answer.prop.sPROPCITY, answer.prop.sPROPSTATE})
        Assert.Equal(0, answer.prop.cASESTOTAL)
        ' Each seller comes back with flag S after its first and last name.
        Assert.Equal({"Sam Seller S"}, answer.Sellers.Select(Function(s) $"{s.sBSFIRST} {s.sBSLASTNAME} {s.sBSFLAG}"))
    End Sub

    ''' <summary>The company's VARIABLES\ folder holds the variable definitions (VariablesPath): name, field, type, table.</summary>
    Private Sub WriteVariables(ParamArray variables As String()())
        ' The definitions go into VARIABLES\ beside DATA, copied from the sample's empty DATA
        ' tables; File.Copy does not overwrite, so this can run only once per test.
        Dim folder = company & "\VARIABLES\"
        For Each ext In {".DBF", ".CDX"}
            File.Copy(company & "/DATA/VARIABLES" & ext, folder & "VARIABLES" & ext)
        Next
        Dim table = CodeBase.d4open(engine.Cb, folder & "VARIABLES.DBF")
        ' Each in its own group: the stand-in's GRPUNIQUE tag takes one variable per group.
        For Each v In variables
            CodeBase.d4appendStart(table, 0)
            CodeBase.d4blank(table)
            ' Each definition array holds the long name, the field (short) name, the data type and
            ' the table; the group name is built from the long name, for example CustomerName
            ' group.
            For Each field In {("LONGNAME", v(0)), ("SHORTNAME", v(1)), ("DATATYPE", v(2)), ("DATANAME", v(3)), ("GROUPNAME", v(0) & " group")}
                CodeBase.f4assign(CodeBase.d4field(table, field.Item1), field.Item2)
            Next
            CodeBase.d4append(table)
        Next
        CodeBase.d4close(table)
    End Sub

    <Fact>
    Public Sub MergingReplacesEachVariableWithTheFilesValue()
        ' The short names CUSTNAME, CLOSEDATE and SALESPRICE are fields of the CC-1001 record that
        ' the constructor adds.
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"ClosingDate", "CLOSEDATE", "D", "CCMASTER"}, {"SalesPrice", "SALESPRICE", "N", "CCMASTER"})
        Using document As New TXTextControl.TextControl
            ' Names and the AS keyword match in any case, so closingdate AS MMMM gives the month
            ' name; $###,##0.00 turns 1500.5 into $1,500.50; a name with no definition is left as
            ' typed.
            document.Text = "Ordered by [CustomerName] to close [closingdate AS MMMM] for [SalesPrice as $###,##0.00]; [NoSuchName] stays."
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            Assert.Equal("Ordered by Acme Title to close May for $1,500.50; [NoSuchName] stays.", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ACorporationsMaskedTaxIdKeepsItsLastFourDigits()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"B_SSNTAXIDENCRYPTED", "BSSSNTAXID", "C", "BSINFO"})
        ' The party list the BSINFO variables are expected to read: one buyer of type C with a
        ' full tax id.
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Acme Holdings", .BSTYPE = "C", .BSSSNTAXID = "12-3456789"}}
        Using document As New TXTextControl.TextControl
            document.Text = "[CustomerName]|[B_SSNTAXIDENCRYPTED]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            ' Only the last four digits stay; the places before them come out as XXX-XX.
            Assert.Equal("Acme Title|XXX-XX6789", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMaskedTaxIdThatIsMissingMergesEmpty()
        ' Two variables name the same BSSSNTAXID field: one for the first buyer and one for a
        ' buyer picked from a list.
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"B_SSNTAXIDENCRYPTED", "BSSSNTAXID", "C", "BSINFO"}, {"BuyerPickedFromList-SSNTaxIDEncrypted", "BSSSNTAXID", "C", "BSINFO"})
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Ann Buyer"}}
        Using document As New TXTextControl.TextControl
            ' No tax id for the buyer, and none picked from the list yet.
            document.Text = "[CustomerName]|[B_SSNTAXIDENCRYPTED]|[BuyerPickedFromList-SSNTaxIDEncrypted]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            ' Both masked ids merge as empty text, while the customer name still merges.
            Assert.Equal("Acme Title||", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ABuyerOrSellerFieldReadsThePartyOfItsSideAndNumber()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"B_NAME", "BSNAME", "C", "BSINFO"}, {"S_NAME", "BSNAME", "C", "BSINFO"})
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Ann Buyer"}, New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 2, .BSNAME = "Bob Buyer"},
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "S", .BSORDER = 1, .BSNAME = "Sam Seller"}}
        Using document As New TXTextControl.TextControl
            ' The definitions are B_NAME and S_NAME; a number between side and field picks the
            ' party, so B_2_NAME reads the B row with BSORDER 2 and S_1_NAME reads the S row with
            ' BSORDER 1.
            document.Text = "[CustomerName]|[B_2_NAME]|[S_1_NAME]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            Assert.Equal("Acme Title|Bob Buyer|Sam Seller", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EachPictureTheInsertVariableDialogOffersFormatsAsItsNameSays()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"ClosingDate", "CLOSEDATE", "D", "CCMASTER"}, {"SalesPrice", "SALESPRICE", "N", "CCMASTER"},
                       {"B_ADDRESS", "BSSTREET", "C", "BSINFO"})
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Ann Buyer", .BSSTREET = "12 Main St", .BSCITY = "Newark", .BSSTATE = "NJ", .BSZIP = "07102"}}
        Using document As New TXTextControl.TextControl
            ' One variable per picture, separated by |, so the result can be split and compared
            ' item by item.
            document.Text = "[CustomerName as UPPER]|[CustomerName as lower]|[ClosingDate as dddd, MMMM d, yyyy]|[ClosingDate as MMM dd, yyyy]|" &
                "[ClosingDate as Month(Ordinal)]|[ClosingDate as Day(Ordinal)]|[SalesPrice as WORDS]|[SalesPrice as $###,###,##0.00]|[B_ADDRESS as Multiline]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            ' With 1500.5, WORDS gives the spelled amount and the picture gives $1,500.50;
            ' Month(Ordinal) gives 5th for May and Day(Ordinal) gives 1st; Multiline puts the
            ' street, a line break, then city, state, two spaces and ZIP. Carriage returns are
            ' removed first, so a line break compares as LF alone.
            Assert.Equal({"ACME TITLE", "acme title", "Wednesday, May 1, 2024", "May 01, 2024", "5th", "1st",
                          "One Thousand Five Hundred dollars & Fifty cents", "$1,500.50", "12 Main St" & vbLf & "Newark, NJ  07102"}, document.Text.Replace(vbCr, "").Split("|"c))
        End Using
    End Sub

    <Fact>
    Public Sub AnAmountBelowOneIsSpelledFromZero()
        ' Below one, the whole part is spelled as Zero; SpellDollars ends with a space after
        ' cents.
        Assert.Equal("Zero & one half percent", NumberSpelling.SpellPercents(0.5))
        Assert.Equal("Zero dollars & Fifty cents ", NumberSpelling.SpellDollars(0.5D))
    End Sub

    <Fact>
    Public Sub InsertVariablesOkHandsTheFieldTextToItsTargetAndCancelHandsNothing()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"})
        ' Runs once pressing Paste and once pressing Close; each pass opens a new dialog.
        For Each button In {"cmdPaste", "cmdClose"}
            Dim dialog As frmInsertVariables = Nothing, openAfter As Boolean
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' On the tick after the press, the dialog's visibility is
                                       ' recorded and the dialog is then closed whatever the press
                                       ' did, so InsertVariable can return.
                                       If dialog IsNot Nothing Then
                                           ' A press that left the dialog open: it is closed here, so the call returns.
                                           timer.Stop() : openAfter = dialog.Visible : dialog.Close() : Return
                                       End If
                                       dialog = Application.OpenForms.OfType(Of frmInsertVariables).FirstOrDefault
                                       If dialog Is Nothing Then Return
                                       ' Caret 11 sits just before the full stop of the
                                       ' 12-character text, which is where Paste inserts the
                                       ' field.
                                       dialog.l_txtTarget.Text = "Ordered by ."
                                       dialog.l_txtTarget.Selection.Start = 11
                                       ' Picture index 2 gives the as UPPER form seen in the
                                       ' expected text.
                                       CType(dialog.Controls.Find("lstPictures", True)(0), Telerik.WinControls.UI.RadListView).SelectedIndex = 2
                                       CType(dialog.Controls.Find(button, True)(0), Telerik.WinControls.UI.RadButton).PerformClick()
                                   End Sub
            timer.Start()
            ' InsertVariable is expected to return True after both OK and Cancel; only the dialog
            ' result and the target's text tell the two apart.
            Assert.True(New StartProgram().InsertVariable("CC-1001"))
            ' Stopped in case the dialog never came, so no tick outlives the pass.
            timer.Stop()
            ' Both buttons close the dialog themselves, so it was no longer visible on the next
            ' tick.
            Assert.False(openAfter)
            Assert.Equal(If(button = "cmdPaste", ({"OK", "Ordered by [CustomerName as UPPER]."}), ({"Cancel", "Ordered by ."})), {dialog.DialogResult.ToString(), dialog.l_txtTarget.Text})
        Next
    End Sub

    <Fact>
    Public Sub AnEmailTemplateTakesTheFileNumberItIsMergedFor()
        Using speedText As New SpeedTextTemplate()
            ' The private MergeVariables takes the template, the file number and Nothing, and
            ' leaves its result in SelectedTemplate.
            speedText.GetType().GetMethod("MergeVariables", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(speedText, {"File [FileNumber] closes [ClosingDate].", "CC-1001", Nothing})
            Assert.Equal("File CC-1001 closes May 01, 2024.", speedText.SelectedTemplate)
            ' A file with no closing date: the date is left out.
            Dim files As New CcMasterDAL(company & "\DATA\", engine)
            Dim undated = files.Initialize_Field_Values()
            ' A second file with no closing date, added through a DAL on the same DATA folder.
            undated.CLOSEDATE = Nothing
            Assert.True(files.AddRecord(undated, "CC-1002"))
            speedText.GetType().GetMethod("MergeVariables", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(speedText, {"File [FileNumber] closes [ClosingDate].", "CC-1002", Nothing})
            ' The date merges as empty text while the file number still merges.
            Assert.Equal("File CC-1002 closes .", speedText.SelectedTemplate)
        End Using
    End Sub

    <Fact>
    Public Sub TheFontSizeButtonsLeaveAClearedSizeBoxAlone()
        Using speedText As New SpeedTextTemplate()
            Dim box = CType(Member(speedText, "FontSizeDropDown"), Telerik.WinControls.UI.CommandBarDropDownList)
            For Each button In {"FontLargerButton_Click", "FontSmallerButton_Click"}
                ' A cleared box is pressed larger, then smaller; each press must leave it empty.
                box.Text = ""
                Invoke(speedText, button, speedText, EventArgs.Empty)
                Assert.Equal("", box.Text)
            Next
            ' A number steps by one: 12 becomes 13.
            box.Text = "12"
            Invoke(speedText, "FontLargerButton_Click", speedText, EventArgs.Empty)
            Assert.Equal("13", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnderwriterAddedInMaintenanceIsWrittenWithItsCodeAndNameAndKeepsItsNameOnASave()
        ' The form type is looked up by name in 013's assembly and created through Activator.
        Dim form = CType(Activator.CreateInstance(GetType(StartProgram).Assembly.GetType("IxmeFen.frmUWMaintenance")), Form)
        Using form
            ' Shown before its boxes are set, so its Load handling has run.
            form.Show()
            For Each box In {("txtUWCode", "ABC"), ("txtUWName", "Abc Title"), ("cboAddState", "FL")}
                form.Controls.Find(box.Item1, True)(0).Text = box.Item2
            Next
            ' Code ABC, its name and state FL are added through the private add handler.
            form.GetType().GetMethod("cmdOKAdd_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
            ' Picked again and saved twice (a save reloads the boxes), it keeps its name.
            CType(form.Controls.Find("lstUWNames", True)(0), Telerik.WinControls.UI.RadListView).SelectedIndex = 0
            For i = 1 To 2
                form.GetType().GetMethod("cmdApply_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
            Next
        End Using
        ' Read from the company's UNDERWRITERS folder by code and state with an empty area; the
        ' stored name and state are padded, hence Trim.
        Dim added = New CALMENO.DAL.DBF.UwCodesDAL(company & "\UNDERWRITERS\", engine).GetRecord("ABC", "FL", "")
        Assert.Equal({"Abc Title", "FL"}, {added.UWNAME.Trim(), added.UWSTUSE.Trim()})
        ' Adding the underwriter also makes a folder for its code and state.
        Assert.True(Directory.Exists(company & "/UNDERWRITERS/ABC/FL"))
    End Sub

    <Fact>
    Public Sub AnEndorsementAddedForAnUnderwritersStateReopensUnderThatState()
        ' Each open makes and shows a new form of the same type, so the second form can only show
        ' what the first one saved.
        Dim open = Function()
                       Dim form = CType(Activator.CreateInstance(GetType(StartProgram).Assembly.GetType("IxmeFen.frmUWMaintenance")), Form)
                       form.Show()
                       Return form
                   End Function
        ' Text of the list's selected item; this throws if nothing is selected.
        Dim picked = Function(form As Form, list As String) CType(form.Controls.Find(list, True)(0), Telerik.WinControls.UI.RadListView).SelectedItem.Text
        Dim endorsements = Function(form As Form) CType(form.Controls.Find("EndorseGrid", True)(0), Telerik.WinControls.UI.RadGridView)
        Dim handler = Sub(form As Form, name As String) form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
        Using form = open()
            For Each box In {("txtUWCode", "FNT"), ("txtUWName", "Fidelity National"), ("cboAddState", "FL")}
                form.Controls.Find(box.Item1, True)(0).Text = box.Item2
            Next
            handler(form, "cmdOKAdd_Click")
            ' FNT picked, its one state FL with it; a row typed into the endorsements grid, then Apply.
            CType(form.Controls.Find("lstUWNames", True)(0), Telerik.WinControls.UI.RadListView).SelectedIndex = 0
            Assert.Equal("FL", picked(form, "lstUWStates"))
            ' A new grid row with only NAME set, which Apply then saves.
            endorsements(form).Rows.AddNew().Cells("NAME").Value = "ALTA 9"
            handler(form, "cmdApply_Click")
        End Using
        Using form = open()
            CType(form.Controls.Find("lstUWNames", True)(0), Telerik.WinControls.UI.RadListView).SelectedIndex = 0
            ' Reopened, the underwriter's only state, FL, is selected again and the grid holds
            ' just the one endorsement name.
            Assert.Equal("FL", picked(form, "lstUWStates"))
            Assert.Equal({"ALTA 9"}, endorsements(form).Rows.Select(Function(r) CStr(r.Cells("NAME").Value).Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub ThePropertyScreenKeepsTheStatesAbbreviation()
        ' The property saved here with a state abbreviation is the record the dialog opens for
        ' CC-1001.
        Dim properties As New CALMENO.BLL.PropertyBLL(company & "\DATA\", engine)
        Dim prop = New CALMENO.DAL.DBF.PropertyDAL(company & "\DATA\", engine).Initialize_Field_Values()
        prop.PROPSTREET = "9 Bay Rd" : prop.PROPSTATE = "FL"
        Assert.True(properties.UpdateRecord(prop, "CC-1001"))
        FileInfo.Instance.tblclient = New welteTix.ccLink.tblClient
        ' Finished is pressed with nothing changed.
        WhenShown(Of frmPropertyInfo)("cmdFinished")
        Call New StartProgram().PropertyInfo("CC-1001", "C-1", False, 0)
        ' The saved state is still the two-letter FL.
        Assert.Equal("FL", properties.GetRecord("CC-1001").Single().PROPSTATE)
    End Sub

    ''' <summary>Runs in a domain whose BrariZaAPI is the test's listener: the rates request of frmErnstRates.</summary>
    Public Class ErnstJob
        Inherits MarshalByRefObject

        ''' <summary>A yes/no and a number question answered, as the questions page shows them; then Get Rates.</summary>
        Public Sub GetRates(yes As Boolean, count As String)
            ' Set inside the job's own domain: static values such as FileInfo.Instance are per
            ' application domain, so the test's own settings do not reach this code.
            FileInfo.Instance.CurrentFileNo = "CC-1001"
            FileInfo.Instance.tblclient = New welteTix.ccLink.tblClient With {.ClientId = 1}
            FileInfo.Instance.Properties = New List(Of CALMENO.DAL.EDMX.PROPERTY) From {New CALMENO.DAL.EDMX.PROPERTY With {.PROPCITY = "Tampa", .PROPCOUNTY = "Hillsborough", .PROPSTATE = "FL"}}
            Using form As New frmErnstRates With {.creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
                form.GetType().GetField("credsCollab", flags).SetValue(form, New welteTix.Models.Credentials.StoredCredentialResponse With {
                    .Credential = New welteTix.ccLink.tblCollaborationUserCredential With {.CollabUserName = "annErnst", .CollabPassword = "pw"}})
                ' Two questions: a Boolean one answered by a toggle switch and a floating-point
                ' one answered by text.
                form.GetType().GetMethod("SetQuestions", flags).Invoke(form, {New List(Of ErnstQuestions) From {
                    New ErnstQuestions With {.Element = "Q1", .Question = "Is the buyer a first time buyer?", .Type = ErnstQuestions.ValueTypes.Boolean},
                    New ErnstQuestions With {.Element = "Q2", .Question = "How many parcels?", .Type = ErnstQuestions.ValueTypes.FloatingPoint}}})
                ' The questions table holds one row per question, with its answer control in
                ' column 1.
                Dim table = CType(form.GetType().GetProperty("tableQuestions", flags Or BindingFlags.Public).GetValue(form), TableLayoutPanel)
                CType(table.GetControlFromPosition(1, 0), Telerik.WinControls.UI.RadToggleSwitch).Value = yes
                table.GetControlFromPosition(1, 1).Text = count
                ' The refused answer's message is closed.
                Using closer As New Timer With {.Interval = 100}
                    ' Only modal forms are closed, so frmErnstRates itself, which is not shown
                    ' modally, stays open.
                    AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                    closer.Start()
                    form.GetType().GetMethod("GetRates", flags).Invoke(form, Nothing)
                End Using
            End Using
        End Sub
    End Class

    <Fact>
    Public Sub ErnstRatesAreAskedWithEachQuestionsAnswer()
        ' The listener and the BackEndDomain use the same port, so the job's request reaches this
        ' listener.
        Using listener As New Net.HttpListener, backEnd As New BackEndDomain(5287, False)
            listener.Prefixes.Add("http://127.0.0.1:5287/api/")
            listener.Start()
            ' Handles the first request: reads its JSON body, answers success false, and yields
            ' the body's xmlRequest field as text.
            Dim request = listener.GetContextAsync().ContinueWith(
                Function(t)
                    Dim body = New StreamReader(t.Result.Request.InputStream).ReadToEnd()
                    Dim answer = Text.Encoding.UTF8.GetBytes("{""success"":false}")
                    t.Result.Response.OutputStream.Write(answer, 0, answer.Length)
                    t.Result.Response.Close()
                    Return Newtonsoft.Json.Linq.JObject.Parse(body)("xmlRequest").ToString()
                End Function)
            ' Runs in the other domain and blocks until GetRates returns; request.Result then
            ' waits for the continuation.
            backEnd.Job(Of ErnstJob)().GetRates(True, "3")
            ' A true toggle is sent as 1 and the typed 3 as 3, each inside its question's element.
            Assert.Contains("<Q1>1</Q1>", request.Result)
            Assert.Contains("<Q2>3</Q2>", request.Result)
        End Using
    End Sub

    <Fact>
    Public Sub PostCloseSavesThePoliciesRecordingData()
        ' The lender's policy number, recording date and book, and the owner's policy number are
        ' typed, and then Save is pressed.
        WhenShown(Of frmPostClose)("cmdSave", "txtLenderPOLICYNO", "L-77", "txtLenderRECDATE", "06/03/2024", "txtLenderBOOKNO", "512",
                                   "txtOwnerPOLICYNO", "O-88")
        Assert.True(New StartProgram().PostClose("CC-1001", "C-1"))

        Dim lender = New CALMENO.BLL.TILendersBLL(company & "\DATA\", engine).GetRecord("CC-1001")
        Dim owner = New CALMENO.BLL.TIOwnersBLL(company & "\DATA\", engine).GetRecord("CC-1001")
        ' Read back through the lender and owner BLLs for CC-1001; the recording date text is
        ' stored as a date.
        Assert.Equal({"L-77", "512", "O-88"}, {lender.POLICYNO, lender.BOOKNO, owner.POLICYNO})
        Assert.Equal(#6/3/2024#, lender.RECDATE.Value)
        ' The dialog's outcome is left in FileInfo.Instance.response.
        Assert.True(FileInfo.Instance.response.response.Success)
    End Sub

    <Fact>
    Public Sub AddressBookSelectorListsAGroupsCardsInTheOrderTheCompanysOptionsGive()
        Dim data = company & "\DATA\"
        Dim groups As New welteTix.CardGroupsDAL(data, engine)
        ' A LENDERS group is added and its id is read back by name for the cards and the selector.
        groups.AddRecord(New welteTix.CardGroup With {.crdGrpName = "LENDERS"})
        Dim group = groups.GetRecord("LENDERS").crdGrpId
        Dim cards As New CardsDAL(data, engine)
        ' The card codes sort the other way from the names: ZEN comes after ABC, while its card's
        ' name comes first.
        For Each c In {({"ZEN", "Alpha Shores Bank"}), ({"ABC", "Marina Point Lending"})}
            cards.UpdateRecord(New CALMENO.DAL.EDMX.Models.Card With {.MCARDCODE = c(0), .CARDNAME = c(1), .CARDGROUP = CInt(group)})
        Next
        ' The sample's ShowQuickNameFirst (False): rows by name, not by quick name.
        GetType(StartProgram).Assembly.GetType("IxmeFen.Closers_Choice_Public_Variables").GetField("ccApp").SetValue(Nothing, dalreZa.CompanyOptions.GetSettings(company & "/"))

        Dim listed As String() = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of frmAddressBookSelector).FirstOrDefault
                                   ' Waits for a shown dialog whose grid already has rows.
                                   If dialog Is Nothing OrElse dialog.lstAddressMembers.Rows.Count = 0 Then Return
                                   timer.Stop()
                                   ' The names are copied and trimmed before Cancel is pressed.
                                   listed = dialog.lstAddressMembers.Rows.Select(Function(r) CStr(r.Cells("CARDNAME").Value).Trim()).ToArray()
                                   dialog.cmdCancel.PerformClick()
                               End Sub
        timer.Start()
        Dim cancelled As Boolean
        ' cancelled is passed as a variable and read back after the call.
        Call New StartProgram().AddressBookSelector("", CInt(group), "CC-1001", cancelled)
        Assert.True(cancelled)
        ' Listed by name, so the ZEN card comes first.
        Assert.Equal({"Alpha Shores Bank", "Marina Point Lending"}, listed)
    End Sub

    <Fact>
    Public Sub RemittanceRatesComeFromTheMostSpecificUnderwriterFolderThatHasThem()
        ' The FNT/FL folder exists before the rates are saved into it.
        Directory.CreateDirectory(company & "/UNDERWRITERS/FNT/FL")
        FileInfo.Instance.UWRemittanceRates = New UWRemittance With {.dLoanRemitPercent = 12.5, .dEndorsementRemitPercent = 20,
            .dEndorseEach1 = 3, .cEndorseEach2 = 4.5D, .cEndorseEach3 = 6, .dOwnerRemitPercent = 15}
        ' Saved at state level, with an empty area.
        UWCodes.SetUWRemittanceRates("FNT", "FL", "")

        ' Area 05 has no file of its own, so the state's applies.
        Dim rates = UWCodes.GetUWRemittanceRates("FNT", "FL", "05")
        ' The FL values come back: 12.5, 20, 3 and 15 for the Double fields, and 4.5 and 6 for the
        ' Decimal ones.
        Assert.Equal({12.5, 20, 3, 15}, {rates.dLoanRemitPercent, rates.dEndorsementRemitPercent, rates.dEndorseEach1, rates.dOwnerRemitPercent})
        Assert.Equal({4.5D, 6D}, {rates.cEndorseEach2, rates.cEndorseEach3})
        ' An underwriter with no rates file keeps the 30 percent defaults.
        Dim none = UWCodes.GetUWRemittanceRates("ABC", "TX", "")
        ' Loan, owner and endorsement percents are all 30, and no file name is recorded.
        Assert.Equal({30.0, 30.0, 30.0}, {none.dLoanRemitPercent, none.dOwnerRemitPercent, none.dEndorsementRemitPercent})
        Assert.Equal(String.Empty, none.sFileName)
    End Sub

    <Fact>
    Public Sub AMarketingRepTypedAfterNewIsAddedBesideTheOthers()
        Dim reps As New CALMENO.BLL.SalesPersnBLL(company & "\DATA\", engine)
        ' One rep exists before the form opens.
        Assert.True(reps.AddUpdateRecord(New CALMENO.DAL.EDMX.SALESPERSN With {.SALESNMBR = 1, .SALESNAME = "Bob Ray"}))
        Using form As New frmPrefixJoining With {.iPrefixDataBase = ListsDatabases.iMarketingReps_ListsDB}
            form.Show()
            ' New is pressed, a name typed and OK pressed, all through the private handlers.
            Invoke(form, "btnNew_Click", Nothing, EventArgs.Empty)
            form.Controls.Find("txtPrefixJoining", True)(0).Text = "Ann Lee"
            Invoke(form, "cmdOK_Click", Nothing, EventArgs.Empty)
        End Using
        ' Both names are present, sorted and trimmed, so the new rep was added rather than written
        ' over the existing one.
        Assert.Equal({"Ann Lee", "Bob Ray"}, reps.GetRecord().Select(Function(r) r.SALESNAME.Trim()).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub ClosingTheSubdivisionIndexUntouchedWritesNoRecord()
        ' A save prompt, had one come, is answered.
        Answering(Sub()
                      Dim form As New frmSubCondoMaintenance
                      form.Show()
                      form.Close()
                  End Sub)
        ' No subdivision rows after a show and close with no edits.
        Assert.Empty(New SubCondoDAL(company & "\DATA\", engine).GetRecord())
    End Sub

    <Fact>
    Public Sub DefaultRemittanceRatesReadBackAsSaved()
        FileInfo.Instance.UWRemittanceRates = New UWRemittance With {.dLoanRemitPercent = 12.5, .dEndorsementRemitPercent = 20,
            .dEndorseEach1 = 3, .cEndorseEach2 = 4.5D, .cEndorseEach3 = 6, .dOwnerRemitPercent = 15}
        ' An empty code saves Default Charges.DAT, which applies where no underwriter folder has rates.
        UWCodes.SetUWRemittanceRates("", "", "")
        ' ABC has no folder of its own, so the defaults saved just above come back.
        Dim rates = UWCodes.GetUWRemittanceRates("ABC", "TX", "")
        Assert.Equal({12.5, 20, 3, 15}, {rates.dLoanRemitPercent, rates.dEndorsementRemitPercent, rates.dEndorseEach1, rates.dOwnerRemitPercent})
        Assert.Equal({4.5D, 6D}, {rates.cEndorseEach2, rates.cEndorseEach3})
    End Sub

    <Fact>
    Public Sub A1099FileReadsBackAsWritten()
        ' The .IRS file for CC-1001 lives in DATA/TEN99 WORKUP, which is created first.
        Dim irs = company & "/DATA/TEN99 WORKUP/CC-1001.IRS"
        Directory.CreateDirectory(Path.GetDirectoryName(irs))
        Dim written As New Ten99s With {.ten99 = New IRS1099DataStructure}
        written.ten99.gw()
        With written.ten99
            ' One payee: NumberofPayees is 1 and each per-payee list gets one entry.
            .PayorName = "Acme Title" : .PayorEIN = "12-3456789" : .ClosingFileName = "CC-1001" : .NumberofPayees = 1
            .NameControl.Add("SMIT") : .Individual.Add("T") : .IDNumber.Add("123-45-6789") : .PayeeName.Add("Jane Smith")
            .MailAddress.Add("1 Main St") : .cityName.Add("Austin") : .StateAbbr.Add("TX") : .ZIPCode.Add("78701")
            .PropertyDesc.Add("Lot 1") : .PaymentAmt.Add(250000D) : .ReceiveServices.Add("F") : .PrincipalResidence.Add("T")
            .ClosingDate.Add("05/01/2024") : .ActualDate.Add("05/01/2024") : .PaymentYear.Add(2024S) : .ForeignCountry.Add("F")
            .CorrectedReturn.Add("F") : .SellerPaidPropTaxes.Add(100D) : .ContactPerson.Add("Ann") : .ContactPhone.Add("5551234567")
            .FilerAddress1 = "9 Elm St" : .ForeignPerson.Add("F")
        End With
        written.WriteIRSFile(irs)

        ' A failed read shows a message, which is closed.
        Dim read As New Ten99s With {.ten99 = New IRS1099DataStructure}
        read.ten99.gw()
        Answering(Sub() read.ReadIRSFile(irs))
        With read.ten99
            ' NumberofPayees is compared as text alongside the strings.
            Assert.Equal({"Acme Title", "12-3456789", "CC-1001", "1"}, {.PayorName, .PayorEIN, .ClosingFileName, CStr(.NumberofPayees)})
            Assert.Equal({"Jane Smith", "Austin", "9 Elm St"}, {.PayeeName.FirstOrDefault, .cityName.FirstOrDefault, .FilerAddress1})
        End With
    End Sub

    <Fact>
    Public Sub AWholeNumberBoxKeepsItsNumberWhenLeft()
        ' True lets Activator use a non-public constructor.
        Using box = CType(Activator.CreateInstance(GetType(StartProgram).Assembly.GetType("IxmeFen.NumericTextControl"), True), Control)
            Invoke(box, "UpdateText", "5")
            Invoke(box, "OnLostFocus", EventArgs.Empty)
            ' After the text is set to 5 and focus leaves, the box must still read 5.
            Assert.Equal("5", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ADarwinPersonnelReportListsThePeopleItSends()
        Using form As New DarwinReport With {.reportType = reportType.Personnel}
            ' The report arrives as a JSON array of people; one Agent is sent.
            Dim answer As New DarwinReportResponse With {.success = True, .report = "[{""personName"":""Ann Lee"",""personType"":""Agent""}]"}
            ' The worker's completion handler is called directly, with the answer as Result, no
            ' error and not cancelled.
            Invoke(form, "_InitialLoadThread_RunWorkerCompleted", form, New ComponentModel.RunWorkerCompletedEventArgs(answer, Nothing, False))
            Assert.Equal({"Ann Lee"}, CType(Member(form, "persons"), List(Of Personnal)).Select(Function(p) p.personName))
        End Using
    End Sub

    <Fact>
    Public Sub ADarwinSearchAfterAFailedLoadListsNoOne()
        Using form As New DarwinReport With {.reportType = reportType.Personnel}
            ' The load's failure was caught (and shown) in DoWork, so no result came.
            Invoke(form, "_InitialLoadThread_RunWorkerCompleted", form, New ComponentModel.RunWorkerCompletedEventArgs(Nothing, Nothing, False))
            ' A search with no loaded result must list no rows.
            Invoke(form, "btnSearch_Click", form, EventArgs.Empty)
            Assert.Empty(CType(Member(form, "uxPersonnalInfo"), Telerik.WinControls.UI.RadGridView).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub TheEnvelopesPagesOptionOpensThePageRangeAndCurrentPageClosesIt()
        Using form As New frmEnvelopePrinter
            form.Show()
            ' Option 1 enables the from and to page boxes; option 2 disables both.
            form._optPagesSelection_1.IsChecked = True
            Assert.Equal({True, True}, {form.txtFromPage.Enabled, form.txtToPage.Enabled})
            form._optPagesSelection_2.IsChecked = True
            Assert.Equal({False, False}, {form.txtFromPage.Enabled, form.txtToPage.Enabled})
        End Using
    End Sub

    <Fact>
    Public Sub EachLabelSheetTakesItsOwnRowsAndPictureWidth()
        Using form As New frmLabelPrinter
            ' Loading is kept on, so no preview is made (its templates are the back end's): the sheet's measures alone.
            SetMember(form, "bLoading", True)
            ' A fresh measurements structure, made from the private nested type.
            SetMember(form, "LabelMearsurements", Activator.CreateInstance(GetType(frmLabelPrinter).GetNestedType("LabelMeasurementsStructure", BindingFlags.NonPublic)))
            Invoke(form, "LoadLabelType")
            ' Picks a sheet by index and reports the starting-line maximum and the picture-width
            ' maximum to two decimals.
            Dim sheet = Function(index As Integer)
                            CType(Member(form, "uxLabelType"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = index
                            Return $"{CType(Member(form, "txtStartingLineNumber"), Telerik.WinControls.UI.RadSpinEditor).Maximum} rows, picture {CType(Member(form, "txtPictureWidth"), Telerik.WinControls.UI.RadSpinEditor).Maximum:0.00} in."
                        End Function
            ' 5263, then 5366.
            Assert.Equal({"5 rows, picture 3.79 in.", "15 rows, picture 3.23 in."}, {sheet(3), sheet(5)})
        End Using
    End Sub

    <Fact>
    Public Sub AClickInTheLabelPreviewBelowTheSheetEmptiesNoLabel()
        Using form As New frmLabelPrinter
            Dim preview = CType(Member(form, "TextControl1"), TXTextControl.TextControl)
            ' A one-row, two-column table with text in cell 1,1, and the caret at the end of the
            ' text.
            preview.Tables.Add(1, 2, 0)
            preview.Tables.GetItem(0).Cells.GetItem(1, 1).Text = "Ann Closer"
            preview.Selection.Start = preview.Text.Length
            ' A left click at y 400, below the table; the cell's text must be unchanged.
            Invoke(form, "TextControl1_MouseDown", preview, New MouseEventArgs(MouseButtons.Left, 1, 10, 400, 0))
            Assert.Equal("Ann Closer", preview.Tables.GetItem(0).Cells.GetItem(1, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheEnvelopeShowsTheSelectedCardsAddressOnceActivated()
        Dim card As New CALMENO.DAL.EDMX.Models.Card With {.CARDNAME = "Alpha Shores Bank", .CARDSTRET1 = "1 Bay Rd", .CARDCITY = "Tampa", .CARDSTATE = "FL", .CARDZIP = "33601"}
        Using form As New frmEnvelopePrinter With {.selectedCard = card}
            form.Show()
            Invoke(form, "frmEnvelopePrinter_Activated", form, EventArgs.Empty)
            ' Name, street, then city, state and ZIP on one line with a single space before the
            ' ZIP, joined by Environment.NewLine.
            Assert.Equal(String.Join(Environment.NewLine, "Alpha Shores Bank", "1 Bay Rd", "Tampa, FL 33601"), form.Controls.Find("txtEnvelopeText", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AZoomTypedForTheEnvelopeIsAppliedAndTextThatIsNoNumberIsPassedOver()
        Using form As New frmEnvelopePrinter
            form.Show()
            Dim zoom = CType(Member(form, "uxDocZoomManual"), Telerik.WinControls.UI.CommandBarDropDownList)
            For Each typed In {"150", "abc"}
                ' Each entry is typed into the drop-down's text box and Return is handled by the
                ' box's OnKeyPress; 150 applies, and abc is passed over, so 150 stays.
                zoom.DropDownListElement.TextBox.Text = typed
                Invoke(Member(zoom, "box"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
            Next
            Assert.Equal(150, CType(Member(form, "TextControl1"), TXTextControl.TextControl).ZoomFactor)
        End Using
    End Sub

    <Fact>
    Public Sub AnAddressWithNoStreetMergesAsItsCityLine()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"B_ADDRESS", "BSSTREET", "C", "BSINFO"}, {"BuyerPickedFromList-Address", "BSSTREET", "C", "BSINFO"})
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Ann Buyer", .BSCITY = "Newark", .BSSTATE = "NJ", .BSZIP = "07102"}}
        Using document As New TXTextControl.TextControl
            ' No buyer was picked from the list yet: its address is empty; the file has no second buyer.
            document.Text = "[CustomerName]|[B_ADDRESS]|[BuyerPickedFromList-Address]|[B_2_ADDRESS]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            ' The first buyer has no street, so only city, state and ZIP merge; the
            ' picked-from-list address and the second buyer's address are empty.
            Assert.Equal("Acme Title|Newark, NJ  07102||", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub APropertyRowClickedWhileTheBackEndAnswersNothingPicksNoProperty()
        ' EmptyAnswers and the back-end domain take the same port.
        Using listener = EmptyAnswers(5291), backEnd As New BackEndDomain(5291, False)
            Assert.True(backEnd.Job(Of DarwinJob)().PickedNothing())
        End Using
    End Sub

    ''' <summary>Runs in a domain whose BrariZaAPI is the test's listener: DarwinReport's property report.</summary>
    Public Class DarwinJob
        Inherits MarshalByRefObject

        ''' <summary>A found property's row clicked; whether no property was picked.</summary>
        Public Function PickedNothing() As Boolean
            Using form As New DarwinReport With {.reportType = reportType.properties, .ClientID = 1}
                Dim grid = CType(Member(form, "uxPropertyreport"), Telerik.WinControls.UI.RadGridView)
                ' One found property, id 5, is bound to the grid; its first row and column are
                ' clicked through the private handler.
                grid.DataSource = New List(Of PropReport) From {New PropReport With {.propertyId = "5", .propertyAddress = "12 Main St"}}
                Invoke(form, "uxPropertyreport_CommandCellClick", grid, New Telerik.WinControls.UI.GridViewCellEventArgs(grid.Rows(0), grid.Columns(0), Nothing))
                ' selProperty must stay Nothing when the back end gives nothing back.
                Return form.selProperty Is Nothing
            End Using
        End Function
    End Class

    <Fact>
    Public Sub TheBuyerNamePickerAsksAgainUntilANumberIsTyped()
        WriteVariables({"CustomerName", "CUSTNAME", "C", "CCMASTER"}, {"BuyerNamePicker", "BSNAME", "C", "BSINFO"})
        FileInfo.Instance.BSINFO = New List(Of CALMENO.DAL.EDMX.BSINFO) From {
            New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Ann Buyer"}, New CALMENO.DAL.EDMX.BSINFO With {.BSFLAG = "B", .BSORDER = 2, .BSNAME = "Bob Buyer", .BSCITY = "Tampa", .BSSTATE = "FL", .BSZIP = "33601"}}
        ' First b, which is not a number and is refused, then 2.
        Dim typed As New Queue(Of String)({"b", "2"})
        ' The forms open before the merge; any other visible form that appears later is taken as
        ' the refusal's message.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using timer As New Timer With {.Interval = 100}, document As New TXTextControl.TextControl
            ' The refusal's message is closed; each answer is typed into the picker and OK pressed (after the tick).
            AddHandler timer.Tick, Sub()
                                       Dim message = Application.OpenForms.Cast(Of Form)().Except(before).FirstOrDefault(Function(f) TypeOf f IsNot frmInputBox AndAlso f.Visible)
                                       If message IsNot Nothing Then message.Close() : Return
                                       Dim picker = Application.OpenForms.OfType(Of frmInputBox)().FirstOrDefault()
                                       If picker Is Nothing OrElse typed.Count = 0 Then Return
                                       CType(Member(picker, "txtAnswer"), Control).Text = typed.Dequeue()
                                       ' OK is pressed through BeginInvoke, so it runs after this
                                       ' tick handler returns, because pressing it ends the
                                       ' picker's modal loop.
                                       picker.BeginInvoke(Sub() CType(Member(picker, "cmdOK"), Telerik.WinControls.UI.RadButton).PerformClick())
                                   End Sub
            timer.Start()
            document.Text = "[CustomerName]: [BuyerNamePicker]"
            Call New MergeDocumentVariables().gv(document, Nothing, False, "Letter", 0)
            ' The answer 2 picks the buyer with BSORDER 2.
            Assert.Equal("Acme Title: Bob Buyer", document.Text)
        End Using
    End Sub
End Class
