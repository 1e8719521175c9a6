' Opens the partner CPL, jacket, ePay and order forms in the host's domain and drives them through
' their private controls, to check what each form sends, shows and files. Each Fact first seeds
' the host with company records, stored orders or partner lists, and optionally starts a
' PartnerAnswers service with canned JSON for chosen routes. It then asks a FormsJob for a result.
' The job shows a form, clicks through it, waits for its background workers by pumping messages,
' and returns strings. The Fact compares those strings with expected values, and also checks the
' request bodies the answers service received and the orders the back-end store kept.
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports welteTix
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 010's jacket and order forms through the form itself, as the CPL/jacket forms and Order Express
''' open them, on the back end's stand-in; what a partner answers that the stand-in can't is given
''' by PartnerAnswers.
''' </summary>
<Collection("Forms")>
Public Class CplJacketFormsTests

    ''' <summary>Runs in the host's domain, on its company copy.</summary>
    Public Class FormsJob
        Inherits MarshalByRefObject

        ''' <summary>Mono's System.Web, first used in this domain (CATIC's form encodes with it), keeps the domain's config, as in PartnerJob.</summary>
        Public Sub New()
            ' Running this in the constructor means it happens before any job method can open a
            ' form in this domain.
            PartnerJob.KeepDomainConfig()
        End Sub

        ''' <summary>
        ''' Reads an instance member by name, trying a property first and then a field. Designer
        ''' controls declared WithEvents are found as properties, while plain fields such as the
        ''' background workers fall through to GetField.
        ''' </summary>
        Private Shared Function Member(Of T)(form As System.Windows.Forms.Form, name As String) As T
            Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim prop = form.GetType().GetProperty(name, flags)
            ' A name that is neither a property nor a field leaves GetField returning Nothing, so
            ' GetValue throws a null-reference error. A member of another type fails the CType
            ' with an invalid-cast error.
            Return CType(If(prop IsNot Nothing, prop.GetValue(form), form.GetType().GetField(name, flags).GetValue(form)), T)
        End Function

        ''' <summary>Lets queued work (a worker's completion) run until the test holds, for up to 20 seconds.</summary>
        Private Shared Sub Until(done As Func(Of Boolean))
            ' When the deadline passes, the loop simply stops without failing. The caller's later
            ' reads or asserts are what show that the wait ran out.
            Dim limit = Date.Now.AddSeconds(20)
            While Not done() AndAlso Date.Now < limit
                ' The job runs on the thread that owns the form. Pumping its queue lets a worker's
                ' completion handler, which is posted back to that thread, run here. Sleeping
                ' keeps the loop from spinning.
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Sub

        ''' <summary>A click on a grid cell (the command cells' buttons among them) of the row whose key column shows key.</summary>
        Private Shared Sub ClickCell(grid As RadGridView, keyColumn As String, key As String, column As String)
            ' Works on the DataGridView the grid hosts, not on the outer grid. First throws if the
            ' grid has no such child.
            Dim view = grid.Controls.OfType(Of DataGridView)().First()
            Dim columns = view.Columns.Cast(Of DataGridViewColumn)()
            Dim keyIndex = columns.First(Function(c) c.Name = keyColumn).Index
            ' Matches rows by the key cell's displayed text, and the first match wins. For
            ' example, key "INV-1" in column "PolicyNumber" picks the order row showing that
            ' policy number. If no row matches, First throws.
            Dim row = view.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(keyIndex).FormattedValue) = key).Index
            ' Calls the protected OnCellClick directly, so the grid's CellClick handlers run as on
            ' a real click. This works without the grid being laid out on screen and without mouse
            ' coordinates. The target column is found by name.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(view, {New DataGridViewCellEventArgs(columns.First(Function(c) c.Name = column).Index, row)})
        End Sub

        Private Shared Sub Pick(list As RadDropDownList, text As String)
            ' Chooses the first item whose text is exactly the one given. Setting SelectedIndex
            ' raises the list's selection handlers, just as a user's pick would. A text the list
            ' lacks makes First throw.
            list.SelectedIndex = list.Items.IndexOf(list.Items.First(Function(i) i.Text = text))
        End Sub

        ''' <summary>
        ''' Opens the company data engine on the data folder. Callers that keep the returned engine
        ''' close it with FinishCodebase once the form is disposed.
        ''' </summary>
        Private Shared Function Engine(data As String) As DbRoutines
            Dim db As New DbRoutines
            db.InitializeCodebase(data)
            Return db
        End Function

        Public Function OrderExpressDocuments(data As String) As String()
            ' The document's content is the Base64 of the UTF-8 text "deed text". Viewing it
            ' writes that text back out to the temp folder under the document name, which is what
            ' the read further down expects.
            Dim doc As New document With {.DocumentName = "Deed.txt", .docBytes = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("deed text"))}
            ' myResponse hands the form its document list up front, so the grid is filled from
            ' this one document.
            Using form As New OrderExpress With {.args = {"1001", "", data}, .dbEngine = Engine(data), .email = "ann@example.com",
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}, .myResponse = New TitlePlantCreate With {.documents = New List(Of document) From {doc}}}
                ' Showing the form runs its load. The messages collected here start the list that
                ' becomes the third result.
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim grid = Member(Of RadGridView)(form, "uxDocumentGrid")
                ' The first cell of the first inner-grid row holds the document name. The Fact
                ' expects "Deed.txt".
                Dim name = grid.Controls.OfType(Of DataGridView)().First().Rows(0).Cells(0).FormattedValue
                ' The image list's keys show which icons were registered. With one .txt document,
                ' the Fact expects the single key ".txt".
                Dim icons = Member(Of ImageList)(form, "ImageList1").Images.Keys.Cast(Of String)().ToArray()
                ' Clicking the View command cell on the Deed.txt row is what writes the temp file
                ' read on the next line.
                seen.AddRange(PartnerFormHost.Answering(form, Sub() ClickCell(grid, "DocumentName", "Deed.txt", "View")))
                Dim viewed = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetTempPath(), "Deed.txt"))
                Dim searcher = Member(Of RadDropDownList)(form, "uxSearcherDropDown")
                ' An item wider than the box is added, and the popup is opened. The last result is
                ' "True" only if the drop-down width has grown beyond the control's own width.
                searcher.Items.Add("A searcher whose name is longer than the box")
                searcher.DropDownListElement.ShowPopup()
                Return {CStr(name), String.Join(",", icons), String.Join("|", seen), viewed, (searcher.DropDownListElement.DropDownWidth > searcher.Width).ToString()}
            End Using
        End Function

        ''' <summary>
        ''' A lender jacket as FidelityCPLJackets opens it: pick the form, add two endorsements and a
        ''' fee, remove the second endorsement, submit.
        ''' </summary>
        Public Function FidelityJacket(data As String, Optional mortgageDate As Date? = Nothing) As String()
            ' The engine stays open across the form's life and is closed only after the Using
            ' block has disposed the form.
            Dim db = Engine(data)
            ' Reads the FJ-1 master record that AddFile stored. The buyer names set on it are
            ' passed in as ccM, and the Fact finds them as a form field's value in the request
            ' body.
            Dim master = New CcMasterDAL(data, db).GetRecord("FJ-1")
            master.BNAMESJOIN = "Ann Buyer"
            Dim seen As List(Of String)
            Dim closed As Boolean
            Dim grids As String
            ' The lender record supplies the coverage that appears as the policy amount (200000.0)
            ' in the request body. Its instrument date is the optional mortgageDate, which the
            ' mortgage-date Fact passes in.
            Using form As New FidelityJackets With {.args = {"1001", "FJ-1", data}, .dbEngine = db, .docsInCloud = False, .effectiveDate = "05/01/2024", .jacketType = "L",
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}, .partner = "Fidelity", .clientId = 1, .ccMasterId = 1,
                .userInfo = New FidelityUserInfo With {.user_token = "tok"}, .userToken = "tok", .propertyTYpe = "1", .NameForDocument = "Sample Title",
                .agent = New JacketAgent With {.agentNumber = "A-1"}, .ccM = master, .tiOwner = New ccLink.TIOWNER,
                .tiLender = New ccLink.TILENDER With {.COVERAGE = 200000D, .PREMIUM = 800D, .EFFDATE = #5/1/2024#, .INSTRDATE = mortgageDate},
                .formFields = New JacketAgentFormDropdowns With {.forms = New List(Of Form) From {New Form With {.formCode = "LP1", .formName = "Loan Policy", .policyTypeCode = "LOAN"}}},
                .formText = "Fidelity CPL/Jackets - Lender Policy"}
                ' The form must be shown first, because its load fetches the jacket options that
                ' fill the form, endorsement and fee lists picked from below.
                seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Pick(Member(Of RadDropDownList)(form, "uxFormSelection"), "Loan Policy")
                ' Each pass picks one endorsement by its description and presses Add. With the
                ' canned options, this adds codes E8 and then E9.
                For Each endorsement In {"ALTA 8.1", "ALTA 9"}
                    Pick(Member(Of RadDropDownList)(form, "uxEndorsements"), endorsement)
                    Member(Of RadButton)(form, "btnAddEndorsements").PerformClick()
                Next
                ' The "Recording" fee is code F1 in the options answer. The Fact expects it in the
                ' request.
                Pick(Member(Of RadDropDownList)(form, "uxOtherFees"), "Recording")
                Member(Of RadButton)(form, "btnAddOtherFees").PerformClick()
                Dim endorsements = Member(Of RadGridView)(form, "rgEndorsements")
                ' Removes the E9 row through its Remove command cell. The Fact then checks that E9
                ' is absent from the request and that one endorsement row is left.
                ClickCell(endorsements, "endorsementCode", "E9", "Remove")
                ' Packs endorsement rows, fee rows and the check number into one string. With one
                ' check in the answer, the Fact expects "1 1 1001".
                grids = $"{endorsements.Rows.Count} {Member(Of RadGridView)(form, "uxCPLOtherFees").Rows.Count} {Member(Of RadTextBox)(form, "txtCheckNumber").Text}"
                ' The handler is attached before Submit, so a form that closes itself after a
                ' successful order sets closed to True.
                AddHandler form.FormClosed, Sub() closed = True
                ' The button is fetched when this line runs, and the delegate is bound to that
                ' button's PerformClick. Messages from the submit are appended to those shown on
                ' load.
                seen.AddRange(PartnerFormHost.Answering(form, AddressOf Member(Of RadButton)(form, "btnSubmit").PerformClick))
            End Using
            db.FinishCodebase()
            ' Archived returns the PDF filed under the file's archive folder, or "(none)". The
            ' jacket's name comes from the policy number LP-555 in the create answer.
            Return {grids, String.Join("|", seen), closed.ToString(), Archived(data, "FJ-1", "Jacket_LP-555.pdf")}
        End Function

        ''' <summary>
        ''' Simultaneous Old Republic jackets as FidelityCPLJackets opens them: the lists load on the
        ''' worker, a loan and an owner endorsement and a loan fee are added, Get Jacket.
        ''' </summary>
        Public Function OldRepublicJacket(data As String) As String()
            Dim db = Engine(data)
            Dim seen As List(Of String)
            Dim closed As Boolean
            Dim lists As String
            ' Setting the policy type to simultaneous, together with a loan and an owner policy
            ' type, is what makes the form send both sides. The Fact finds
            ' "policyType":"simultaneous" and PolicyPK 7 from the loan policy here.
            Using form As New FidelityJackets With {.args = {"1001", "FJ-1", data}, .dbEngine = db, .partner = "OldRepublicCPLJacket", .ORPolicyType = "simultaneous",
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}, .emailAddress = "ann@example.com", .clientId = 1, .ccMasterId = 1,
                .ORlenderEffectiveDate = #5/1/2024#, .OROwnerEffectiveDate = #5/1/2024#, .formText = "Old Republic",
                .ORLoanPolicy = New OldRepublic.wsPolicyType With {.PolicyPK = 7, .Description = "Loan Policy"}, .OROwnerPolicy = New OldRepublic.wsPolicyType With {.PolicyPK = 8, .Description = "Owner Policy"}}
                seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                ' Both endorsement lists are filled by the form's worker. Picking before they hold
                ' items would make Pick throw, so the job waits for both.
                Until(Function() Member(Of RadDropDownList)(form, "uxOwnerEndorsements").Items.Count > 0 AndAlso Member(Of RadDropDownList)(form, "uxLoanEndorsements").Items.Count > 0)
                ' Control names are built from the side, for example "uxLoanEndorsements" and
                ' "uxLoanAddEndo". Each side gets the same endorsement, which is OR1 in the
                ' answer.
                For Each side In {"Loan", "Owner"}
                    Pick(Member(Of RadDropDownList)(form, $"ux{side}Endorsements"), "ALTA 8.1")
                    Member(Of RadButton)(form, $"ux{side}AddEndo").PerformClick()
                Next
                ' Only the loan side gets a fee, so the Fact expects loanfeesandTaxes with T1 and
                ' no owner fee check.
                Pick(Member(Of RadDropDownList)(form, "uxLoanTaxesandfees"), "Recording Tax")
                Member(Of RadButton)(form, "uxLoanAddTaxesandfees").PerformClick()
                ' Loan endorsement, owner endorsement and loan fee row counts. The Fact expects "1
                ' 1 1".
                lists = $"{Member(Of RadGridView)(form, "rgORLoanEndorsements").Rows.Count} {Member(Of RadGridView)(form, "rgOROwnerEndorsements").Rows.Count} {Member(Of RadGridView)(form, "rgORLoanTaxesAndFees").Rows.Count}"
                AddHandler form.FormClosed, Sub() closed = True
                seen.AddRange(PartnerFormHost.Answering(form, AddressOf Member(Of RadButton)(form, "rgORGetJacket").PerformClick))
            End Using
            db.FinishCodebase()
            ' The archived name is the documentname from the jacket answer.
            Return {lists, String.Join("|", seen), closed.ToString(), Archived(data, "FJ-1", "ORJ-1.pdf")}
        End Function

        ''' <summary>GarbeTix as StartCplJackets opens it, with the partner's sign-in stored: the orders list loads.</summary>
        Public Function GarbeTixOrders(data As String) As String()
            ' Saved under the partner's key for client 1, these credentials let the form find a
            ' stored sign-in while it opens.
            Dim creds As New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}
            APIFunctions.SaveStoredCredentials(1, creds, New Models.Credentials.StoredCredentialResponse With {
                .Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annG", .CollabPassword = "pw"}}, "GarbeTix")
            Dim db = Engine(data)
            Using form As New GarbeTix With {.Args = {"1001", "GT-1", data}, .Partner = "GarbeTix", .Creds = creds, .CcMasterId = 1, .ClientId = 1, .DbEngine = db}
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim orders = Member(Of RadGridView)(form, "uxOrdersGridView")
                ' The orders grid fills after showing, so the job waits for its first row before
                ' reading.
                Until(Function() orders.Rows.Count > 0)
                ' Rows are read as "type policy" pairs and sorted, so the result does not depend
                ' on grid order. The Fact's third stored order, from another underwriter, must not
                ' appear.
                Return {String.Join(",", orders.Rows.Select(Function(r) $"{r.Cells("CPLorJacket").Value} {r.Cells("PolicyNumber").Value}").OrderBy(Function(o) o)), String.Join("|", seen)}
            End Using
        End Function

        ''' <summary>
        ''' JALROVIO as StartCplJackets opens it: the firm, office and underwriter load and give the
        ''' letter types; Get CPL; then Jackets (the letter's radio button goes off) gives the jacket
        ''' types; Get Jacket. Each order is filed with the file's documents and orders.
        ''' </summary>
        Public Function JalrovioOrders(data As String) As String()
            Dim db = Engine(data)
            Using form As New JALROVIOCplJackets With {.args = {"1001", "JR-1", data}, .partner = "JALROVIO", .ccMasterId = 1, .clientId = 1, .dbEngine = db,
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"},
                .credsCollab = New Models.Credentials.StoredCredentialResponse With {.Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annJ", .CollabPassword = "pw"}}}
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim letters = Member(Of RadDropDownList)(form, "uxLetterType")
                ' Letter types come only after the firm, office and underwriter have loaded, so a
                ' non-empty list means all four are set.
                Until(Function() letters.Items.Count > 0)
                ' The picked texts come from the defaults in the firms answer (firmID F1, officeID
                ' 101, UnderwriterCode U1) and the one letter type.
                Dim picked = $"{Member(Of RadDropDownList)(form, "UxFirm").Text}/{Member(Of RadDropDownList)(form, "uxOffice").Text}/{Member(Of RadDropDownList)(form, "uxUnderwriter").Text}/{letters.Text}"
                ' The form is idle only when none of its three workers is busy. Get CPL and Get
                ' Jacket are pressed only after that.
                Dim busy = Function() {"_cplJacketsOrdersThread", "_cplJacketDocumentsThread", "_cplInitializeThread"}.Any(Function(w) Member(Of ComponentModel.BackgroundWorker)(form, w).IsBusy)
                Until(Function() Not busy())
                seen.AddRange(PartnerFormHost.Answering(form, AddressOf Member(Of RadButton)(form, "btnGetCPL").PerformClick))
                ' Ordering and filing run on the workers, so the job waits for them before
                ' switching lists.
                Until(Function() Not busy())
                Dim jackets = Member(Of RadRadioButton)(form, "uxJacketsRadioButton")
                ' Calling the radio button's protected OnClick acts as a user click, switching the
                ' form to jackets and starting the jacket-type load.
                GetType(RadRadioButton).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(jackets, {EventArgs.Empty})
                ' Read straight after the click. The Fact expects the letter button to be off
                ' ("True False").
                Dim cplOn = Member(Of RadRadioButton)(form, "uxCplRadioButton").IsChecked
                Dim types = Member(Of RadDropDownList)(form, "uxJacketTypes")
                ' Waits for the jacket types and for every worker to end, so the jacket type shown
                ' is the loaded one.
                Until(Function() types.Items.Count > 0 AndAlso Not busy())
                seen.AddRange(PartnerFormHost.Answering(form, AddressOf Member(Of RadButton)(form, "btnGetJacket").PerformClick))
                Until(Function() Not busy())
                ' Both archived documents are expected to hold the decoded test PDF text.
                Return {picked, $"{jackets.IsChecked} {cplOn} {types.Text}", String.Join("|", seen), Archived(data, "JR-1", "CPL_9.pdf"), Archived(data, "JR-1", "Jacket_LP-1.pdf")}
            End Using
        End Function

        ''' <summary>JALROVIO as StartCplJackets opens it for the file given: what it showed and whether it closed.</summary>
        Public Function JalrovioOpened(data As String, fileNo As String) As String()
            ' The file number is passed in, so a file whose master record is missing can be
            ' opened.
            Using form As New JALROVIOCplJackets With {.args = {"1001", fileNo, data}, .partner = "JALROVIO", .ccMasterId = 1, .clientId = 1, .dbEngine = Engine(data),
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"},
                .credsCollab = New Models.Credentials.StoredCredentialResponse With {.Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annJ", .CollabPassword = "pw"}}}
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                ' Visible reads False if the form closed itself while opening. The Fact expects
                ' this together with a "File not found. " message.
                Return {String.Join("|", seen), form.Visible.ToString()}
            End Using
        End Function

        ''' <summary>
        ''' Fidelity ePay as ccData opens it (code 41): Florida's agents load, then the first one's
        ''' files and banks. Texas is picked and, while its agents load, Florida's second agent. Gives
        ''' the error that pick raised (if any) and the files listed once every load has ended.
        ''' </summary>
        Public Function EPayAgentPickedWhileAgentsLoad() As String()
            Using form As New FidelityePay With {.clientId = 1, .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim agents = Member(Of RadDropDownList)(form, "uxJacketAgent")
                Dim files = Member(Of RadGridView)(form, "uxPendingFiles")
                ' The two workers load agents and files. The form counts as idle only when neither
                ' is busy.
                Dim busy = Function() {"_filesThread", "_initializeThread"}.Any(Function(w) Member(Of ComponentModel.BackgroundWorker)(form, w).IsBusy)
                ' Each row's bound item is read for its FileNumber by late binding, giving for
                ' example "F-1" or "T-1".
                Dim listed = Function() String.Join(",", files.Rows.Select(Function(r) CStr(CallByName(r.DataBoundItem, "FileNumber", CallType.Get))))
                ' Waits for the first agent's files, so the first result is the initial Florida
                ' listing, "F-1".
                Until(Function() files.Rows.Count > 0 AndAlso Not busy())
                Dim first = listed()
                Dim failure = ""
                ' Choosing TX starts the agent reload on the worker. The next line runs before
                ' that load ends.
                Member(Of RadDropDownList)(form, "uxState").SelectedValue = "TX"
                Try
                    ' Index 1 is picked while the reload is still running. An
                    ' InvalidOperationException is caught and returned, so the Fact can require
                    ' that none was raised (an empty string).
                    agents.SelectedIndex = 1
                Catch ex As InvalidOperationException
                    failure = ex.Message
                End Try
                ' The test ends only once the first Texas agent, T1, is selected, its file T-1 is
                ' listed, and both workers are idle.
                Until(Function() CStr(agents.SelectedValue) = "T1" AndAlso listed() = "T-1" AndAlso Not busy())
                Return {first, failure, listed(), String.Join("|", seen)}
            End Using
        End Function

        ''' <summary>Fidelity ePay once Florida's first agent's files have loaded (its bank list is empty): its first file ticked, Pay pressed; the messages shown.</summary>
        Public Function EPayWithoutABank() As String
            Using form As New FidelityePay With {.clientId = 1, .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Dim seen = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim files = Member(Of RadGridView)(form, "uxPendingFiles")
                ' Same readiness rule as the agent-pick test: rows are present and both workers
                ' are idle.
                Until(Function() files.Rows.Count > 0 AndAlso Not {"_filesThread", "_initializeThread"}.Any(Function(w) Member(Of ComponentModel.BackgroundWorker)(form, w).IsBusy))
                ' Ticks the first file by setting Selected on the bound list item itself. A data
                ' source of any other type would make the cast throw.
                CType(files.DataSource, List(Of FileInfoForEpay))(0).Selected = True
                ' With no bank to choose, Pay is expected to answer only with a message asking for
                ' one.
                seen.AddRange(PartnerFormHost.Answering(form, AddressOf Member(Of RadButton)(form, "btnPay").PerformClick))
                Return String.Join("|", seen)
            End Using
        End Function

        ''' <summary>Investors' CplJackets as StartCplJackets opens it: the file's order listed, then its Void clicked; the messages the void showed.</summary>
        Public Function InvestorsVoid(data As String) As String()
            Dim db = Engine(data)
            ' The authentication response supplies one issuing office and an empty settlement
            ' provider list, so the form opens on these values.
            Using form As New CplJackets With {.args = {"1001", "FJ-1", data}, .partner = "Investors", .clientId = 1, .ccMasterId = 1, .dbEngine = db,
                .creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}, .invResponse = New InvestorsAuthenticationResponse With {
                    .invTitleAvailableIssuingOfficeList = New List(Of TalveRiaAvailableissuingoffice) From {New TalveRiaAvailableissuingoffice With {.id = "IO-1", .displayName = "Austin Office"}},
                    .lInvTitleSettlementProviderList = New List(Of TalveRiaAvailablesettlementprovider)}}
                ' Messages from opening are not kept. Only the void's messages are returned.
                PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim orders = Member(Of RadGridView)(form, "uxOrdersGridView")
                Until(Function() orders.Rows.Count > 0)
                ' Clicks Void on the INV-1 row. With the answers service holding no route, the
                ' Fact expects "Failed to Void".
                Dim seen = PartnerFormHost.Answering(form, Sub() ClickCell(orders, "PolicyNumber", "INV-1", "Void"))
                ' Closed before the form is disposed, unlike the other jobs, because the Return
                ' sits inside the Using block.
                db.FinishCodebase()
                Return seen.ToArray()
            End Using
        End Function

        ''' <summary>
        ''' A partner's CplJackets (TRGC's form for TRGCCPLJacket) as StartCplJackets opens it, its orders
        ''' listed; then each click ("number/column" on that order's command cell, or "jackets" to list the
        ''' jackets). A void reason asked for is given with a note; the messages the clicks showed.
        ''' </summary>
        Public Function OrderClicks(data As String, partner As String, ParamArray clicks As String()) As String()
            Dim db = Engine(data)
            Dim creds = New Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}
            ' The TRGC partner has its own form type, and every other partner uses the shared
            ' form. Both are typed as Form, so the rest of the method works on either.
            Using form As System.Windows.Forms.Form = If(partner = "TRGCCPLJacket", New CplJacketsTRGC With {.args = {"1001", "FJ-1", data}, .partner = partner, .clientId = 1, .ccMasterId = 1, .dbEngine = db, .creds = creds},
                                    CType(New CplJackets With {.args = {"1001", "FJ-1", data}, .partner = partner, .clientId = 1, .ccMasterId = 1, .dbEngine = db, .creds = creds}, System.Windows.Forms.Form))
                PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim orders = Member(Of RadGridView)(form, "uxOrdersGridView")
                ' Only the orders and documents workers are checked for this form.
                Dim busy = Function() {"_cplJacketsOrdersThread", "_cplJacketDocumentsThread"}.Any(Function(w) Member(Of ComponentModel.BackgroundWorker)(form, w).IsBusy)
                Dim seen As New List(Of String)
                ' A Windows Forms timer ticks on the UI thread, including inside a modal box's own
                ' message loop. This lets it answer dialogs that would otherwise block a click.
                Using answerer As New Timer With {.Interval = 50}
                    AddHandler answerer.Tick,
                        Sub()
                            ' Snapshots the open forms with ToList, because closing a box changes
                            ' Application.OpenForms while it is being iterated.
                            For Each box In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
                                ' A void-reason box is filled in and confirmed rather than closed.
                                ' The Fact checks that its notes arrive as the void comment.
                                If TypeOf box Is VoidReasonCatic Then
                                    Member(Of RadTextBoxControl)(box, "uxAdditionalNotes").Text = "Issued in error"
                                    Member(Of RadButton)(box, "uxVoidReason").PerformClick()
                                Else
                                    ' Every other visible box must have a private msgbox_text
                                    ' field. A box without one would make GetField return Nothing
                                    ' and fail here. Texts are kept in the order the boxes appear.
                                    seen.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                    box.Close()
                                End If
                            Next
                        End Sub
                    answerer.Start()
                    For Each click In clicks
                        ' Each click first waits for the workers to be idle. Grid clicks also need
                        ' at least one order row, while "jackets" needs no rows.
                        Until(Function() Not busy() AndAlso (click = "jackets" OrElse orders.Rows.Count > 0))
                        If click = "jackets" Then
                            ' Switching to jackets lists the jacket orders. The clicks that follow
                            ' wait again for rows.
                            GetType(RadRadioButton).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Member(Of RadRadioButton)(form, "uxJacketsRadioButton"), {EventArgs.Empty})
                        Else
                            ' "P-1/Void" splits into key P-1 and column Void. The key is matched
                            ' against the PolicyNumber column.
                            ClickCell(orders, "PolicyNumber", click.Split("/"c)(0), click.Split("/"c)(1))
                        End If
                    Next
                    ' The last click's worker and its messages finish here, while the timer is
                    ' still answering boxes.
                    Until(Function() Not busy())
                End Using
                db.FinishCodebase()
                Return seen.ToArray()
            End Using
        End Function

        Private Shared Function Archived(data As String, fileNo As String, name As String) As String
            ' Joined by plain concatenation, so data must already end with a separator. For
            ' example, "C:\co\" with FJ-1 and ORJ-1.pdf gives "C:\co\ARCHIVE
            ' DOCUMENTS\FJ-1\ORJ-1.pdf".
            Dim path = data & "ARCHIVE DOCUMENTS\" & fileNo & "\" & name
            ' "(none)" stands in for a missing file, so a failed filing shows as a readable
            ' mismatch in the Fact.
            Return If(IO.File.Exists(path), IO.File.ReadAllText(path), "(none)")
        End Function
    End Class

    ''' <summary>A closing file in the company's tables with one property, and the same in the back end's store.</summary>
    Private Shared Sub AddFile(host As PartnerFormHost, fileNo As String)
        ' The company tables get a master record and one property record in Florida. The back-end
        ' store gets the matching CCMaster with IDs 1, which are the clientId and ccMasterId every
        ' job passes.
        Dim engine As New DbRoutines
        engine.InitializeCodebase(host.DataPath)
        Dim files As New CcMasterDAL(host.DataPath, engine)
        ' Each add is asserted, so a record that could not be written fails here rather than later
        ' in the form.
        Assert.True(files.AddRecord(files.Initialize_Field_Values(), fileNo))
        Dim props As New PropertyDAL(host.DataPath, engine)
        Dim prop = props.Initialize_Field_Values()
        prop.PROPSTREET = "1 Main St"
        prop.PROPSTATE = "Florida"
        Assert.True(props.AddRecord(prop, fileNo))
        engine.FinishCodebase()
        ' The file number is spliced into the JSON text as-is, so it must not contain quotes.
        host.Put("files", "1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": """ & fileNo & """}}")
    End Sub

    ''' <summary>
    ''' Every stored item of the kind is read as raw JSON text. A kind with no folder gives an empty
    ''' array, so Assert.Single then reports zero orders.
    ''' </summary>
    Private Shared Function Stored(host As PartnerFormHost, kind As String) As String()
        Dim folder = Path.Combine(host.Store, kind)
        Return If(Directory.Exists(folder), Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).ToArray(), {})
    End Function

    <Fact>
    Public Sub OrderExpressShowsEachDocumentWithItsIconAndViewOpensIt()
        Using host As New PartnerFormHost(5256)
            Dim result = host.Job(Of FormsJob)().OrderExpressDocuments(host.DataPath)
            ' Expected: name, icon key, messages (joined with "|"), viewed text, and whether the
            ' popup widened.
            Assert.Equal({"Deed.txt", ".txt", "Deed.txt", "deed text", "True"}, result)
        End Using
    End Sub

    ''' <summary>
    ''' The Base64 of a short text that starts like a PDF. Archived reads the decoded text back, so
    ''' filings are checked against "%PDF jacket".
    ''' </summary>
    Private Shared ReadOnly JacketPdf As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("%PDF jacket"))

    <Fact>
    Public Sub FidelityJacketIsOrderedWithTheChosenFormEndorsementsAndFeesAndFiled()
        ' The options answer offers two endorsements, one fee, one required Borrowers field and a
        ' single check. The create answer returns the jacket ID, the policy number and the PDF
        ' content.
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String) From {
                {"Fidelity/CPLJacket/getJacketOptions", "{""success"": true, " &
                    """endorsements"": [{""endorsementCode"": ""E8"", ""description"": ""ALTA 8.1"", ""flatFee"": 50, ""flatFeeApplicable"": true}, " &
                                      "{""endorsementCode"": ""E9"", ""description"": ""ALTA 9"", ""value"": 75}], " &
                    """otherFees"": [{""otherFeeCode"": ""F1"", ""description"": ""Recording"", ""flatFee"": 25, ""value"": ""25""}], " &
                    """formFields"": [{""key"": ""Borrowers"", ""name"": ""Borrowers"", ""required"": true, ""dataType"": ""Text""}], " &
                    """checks"": [{""CheckNo"": ""1001"", ""CheckAmount"": ""500""}]}"},
                {"Fidelity/CPLJacket/CreateJacket", "{""success"": true, ""jacketId"": ""J-77"", ""policies"": [{""policyNumber"": ""LP-555"", ""policyType"": ""Loan""}], ""content"": """ & JacketPdf & """}"}}),
              host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            Dim result = host.Job(Of FormsJob)().FidelityJacket(host.DataPath)
            ' The removed endorsement stays off; the one check fills the check number.
            Assert.Equal({"1 1 1001", "", "True", "%PDF jacket"}, result)
            Dim sent = api.Received("Fidelity/CPLJacket/CreateJacket")
            ' E8's grossPremium is 50.0, its flat fee, since flatFeeApplicable is true. Its fields
            ' list is empty.
            For Each part In {"""agentNumber"":""A-1""", """code"":""LP1""", """value"":""Ann Buyer""", """code"":""E8"",""fields"":[],""grossPremium"":50.0",
                              """code"":""F1""", """checkNumber"":""1001""", """policyAmount"":200000.0", """fileno"":""FJ-1"""}
                Assert.Contains(part, sent)
            Next
            ' The removed endorsement must not appear anywhere in the request.
            Assert.DoesNotContain("""E9""", sent)
            ' Exactly one order is filed, carrying the jacket ID as PolicyId and the check number.
            Dim order = Assert.Single(Stored(host, "cpljackets"))
            For Each part In {"""CPLorJacket"": ""PolicyJacket""", """PolicyNumber"": ""LP-555""", """PolicyId"": ""J-77""", """CheckNumber"": ""1001""", """UnderWriter"": ""Fidelity"""}
                Assert.Contains(part, order)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FidelityLenderJacketIsOrderedWithTheLendersMortgageDate()
        Using api As New PartnerAnswers(6201, New Dictionary(Of String, String) From {
                {"Fidelity/CPLJacket/getJacketOptions", "{""success"": true, " &
                    """endorsements"": [{""endorsementCode"": ""E8"", ""description"": ""ALTA 8.1"", ""flatFee"": 50, ""flatFeeApplicable"": true}, " &
                                      "{""endorsementCode"": ""E9"", ""description"": ""ALTA 9"", ""value"": 75}], " &
                    """otherFees"": [{""otherFeeCode"": ""F1"", ""description"": ""Recording"", ""flatFee"": 25, ""value"": ""25""}], " &
                    """formFields"": [{""key"": ""MortgageDate"", ""name"": ""Mortgage Date"", ""required"": true, ""dataType"": ""Date""}]}"},
                {"Fidelity/CPLJacket/CreateJacket", "{""success"": true, ""jacketId"": ""J-77"", ""policies"": [{""policyNumber"": ""LP-555"", ""policyType"": ""Loan""}], ""content"": """ & JacketPdf & """}"}}),
              host As New PartnerFormHost(6200, api.Address)
            AddFile(host, "FJ-1")
            ' The mortgage date goes in as the lender record's instrument date. The options ask
            ' for a required Date field.
            host.Job(Of FormsJob)().FidelityJacket(host.DataPath, #4/15/2024#)
            ' The lender record's instrument date fills the Mortgage Date field the jacket is sent with.
            Assert.Contains("""value"":""" & CStr(#4/15/2024#) & """", api.Received("Fidelity/CPLJacket/CreateJacket"))
        End Using
    End Sub

    <Fact>
    Public Sub OldRepublicJacketsAreOrderedWithBothSidesEndorsementsAndFeesAndFiled()
        ' The endorsement answer offers one code, which both sides pick. The fee answer offers one
        ' tax for the loan side.
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String) From {
                {"Client/CPLJacket/OldRepublic/OldRepublicGetEndorsementsandTaxes", "{""success"": true, " &
                    """endorsements"": [{""endorsementCode"": ""OR1"", ""agentDescription"": ""ALTA 8.1"", ""netPremiumAmount"": 10, ""premiumAmount"": 25}], " &
                    """feesandtaxes"": [{""FeeID"": ""T1"", ""FeeName"": ""Recording Tax"", ""FeeAmount"": 5}]}"},
                {"Client/CPLJacket/OldRepublic/OldRepublicGetJacket", "{""success"": true, ""jackets"": [{""policynumber"": ""ORJ-1"", ""documentname"": ""ORJ-1.pdf"", " &
                    """docBase64"": """ & JacketPdf & """, ""policyPK"": 42, ""productSuffix"": ""S"", ""productPrefix"": ""P""}]}"}}),
              host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            Dim result = host.Job(Of FormsJob)().OldRepublicJacket(host.DataPath)
            Assert.Equal({"1 1 1", "", "True", "%PDF jacket"}, result)
            Dim sent = api.Received("Client/CPLJacket/OldRepublic/OldRepublicGetJacket")
            ' Both endorsement arrays carry OR1, only the loan side has fees, and PolicyPK 7 is
            ' the loan policy type.
            For Each part In {"""policyType"":""simultaneous""", """loanEndos"":[{""EndorsementCode"":""OR1""", """ownerEndos"":[{""EndorsementCode"":""OR1""",
                              """loanfeesandTaxes"":[{""FeeID"":""T1""", """PolicyPK"":7", """fileNo"":""FJ-1"""}
                Assert.Contains(part, sent)
            Next
            Dim order = Assert.Single(Stored(host, "cpljackets"))
            ' The stored PolicyId is the policyPK from the jacket answer, kept as the string "42".
            For Each part In {"""CPLorJacket"": ""PolicyJacket""", """PolicyNumber"": ""ORJ-1""", """PolicyId"": ""42""", """UnderWriter"": ""OldRepublicCPLJacket"""}
                Assert.Contains(part, order)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FidelityEPayAgentPickedWhileTheStatesAgentsLoadWaitsForThem()
        Using host As New PartnerFormHost(7510)
            ' Agents are keyed by state and files by agent number. Florida has two agents, and
            ' Texas has one.
            host.Put("partnerlists", "fidelity-agents", "{""Partner"": ""Fidelity"", ""List"": ""Agents"", ""Items"": {""Florida"": [{""agentNumber"": ""F1""}, {""agentNumber"": ""F2""}], ""Texas"": [{""agentNumber"": ""T1""}]}}")
            host.Put("partnerlists", "fidelity-files", "{""Partner"": ""Fidelity"", ""List"": ""EPayFiles"", ""Items"": {""F1"": [{""FileNumber"": ""F-1""}], ""F2"": [{""FileNumber"": ""F-2""}], ""T1"": [{""FileNumber"": ""T-1""}]}}")
            ' The pick starts no load while Texas's agents load; the first of them then loads its files.
            Assert.Equal({"F-1", "", "T-1", ""}, host.Job(Of FormsJob)().EPayAgentPickedWhileAgentsLoad())
        End Using
    End Sub

    <Fact>
    Public Sub FidelityEPayWithNoBankToPayFromSaysSo()
        Using host As New PartnerFormHost(7583)
            ' One agent with one file and no bank list, so paying cannot pick a bank.
            host.Put("partnerlists", "fidelity-agents", "{""Partner"": ""Fidelity"", ""List"": ""Agents"", ""Items"": {""Florida"": [{""agentNumber"": ""F1""}]}}")
            host.Put("partnerlists", "fidelity-files", "{""Partner"": ""Fidelity"", ""List"": ""EPayFiles"", ""Items"": {""F1"": [{""FileNumber"": ""F-1""}]}}")
            Assert.Equal("Please select a bank to ePay", host.Job(Of FormsJob)().EPayWithoutABank())
        End Using
    End Sub

    <Fact>
    Public Sub GarbeTixListsTheFilesOrders()
        Using host As New PartnerFormHost(5259)
            AddFile(host, "GT-1")
            ' Three stored orders for file 1: two for this partner and one for another
            ' underwriter.
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""GarbeTix"", ""PolicyNumber"": ""G-1"", ""CreatedDateTIme"": ""2024-05-01T10:00:00""}")
            host.Put("cpljackets", "2", "{""Id"": 2, ""CPLorJacket"": ""PolicyJacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""GarbeTix"", ""PolicyNumber"": ""G-2"", ""CreatedDateTIme"": ""2024-05-02T10:00:00""}")
            host.Put("cpljackets", "3", "{""Id"": 3, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""Fidelity"", ""PolicyNumber"": ""F-1"", ""CreatedDateTIme"": ""2024-05-03T10:00:00""}")
            ' Another underwriter's order is not the partner's.
            Assert.Equal({"CPL G-1,PolicyJacket G-2", ""}, host.Job(Of FormsJob)().GarbeTixOrders(host.DataPath))
        End Using
    End Sub

    <Fact>
    Public Sub AnInvestorsVoidAnsweredWithNothingSaysItFailed()
        ' An empty answer map leaves every route unanswered, so the void's call gets nothing back.
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String)), host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""Investors"", ""PolicyNumber"": ""INV-1"", ""PolicyId"": ""77""}")
            Assert.Equal({"Failed to Void"}, host.Job(Of FormsJob)().InvestorsVoid(host.DataPath))
            ' The void route shows up among the received requests even though it was not answered.
            Assert.True(api.Received.ContainsKey("Client/CPLJacket/Investors/VoidProduct"))
        End Using
    End Sub

    <Fact>
    Public Sub AFirstNationalJacketVoidAnsweredWithNothingSaysItFailed()
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String)), host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""PolicyJacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""FirstNational"", ""PolicyNumber"": ""FN-1""}")
            ' Jacket orders are listed first, so the jacket row P-1 style key FN-1 is present for
            ' its Void cell.
            Assert.Equal({"Failed to Void"}, host.Job(Of FormsJob)().OrderClicks(host.DataPath, "FirstNational", "jackets", "FN-1/Void"))
            Assert.True(api.Received.ContainsKey("Client/CPLJacket/FirstNational/FNTIVoid"))
        End Using
    End Sub

    <Fact>
    Public Sub ACaticJacketVoidAnsweredWithNothingSaysItFailed()
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String)), host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""PolicyJacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""CATIC"", ""PolicyNumber"": ""CJ-1"", ""PolicyId"": ""9""}")
            Assert.Equal({"Failed to Void"}, host.Job(Of FormsJob)().OrderClicks(host.DataPath, "CATIC", "jackets", "CJ-1/Void"))
            ' The notes typed with the reason are the void's comment.
            Assert.Contains("&voidComment=Issued+in+error&", api.Received("Client/CPLJacket/CATIC/VoidCATICJacket"))
        End Using
    End Sub

    <Fact>
    Public Sub ACaticLetterRevisedOrResubmittedAndAnsweredWithNothingSaysItFailed()
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String)), host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""CATIC"", ""PolicyNumber"": ""CL-1"", ""PolicyId"": ""5"", ""PolicyType"": ""3""}")
            ' Two clicks on the same letter give two messages, in click order.
            Assert.Equal({"Failed to Revise", "Failed to Resubmit"}, host.Job(Of FormsJob)().OrderClicks(host.DataPath, "CATIC", "CL-1/Revise", "CL-1/Resubmit"))
        End Using
    End Sub

    <Fact>
    Public Sub ATrgcLetterUpdateOrJacketVoidAnsweredWithNothingSaysItFailed()
        ' Only the initial-values route is answered (with an empty object), so the form can open
        ' while the update and void calls fail.
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String) From {{"TRGC/GetTRGCInitialValues", "{}"}}), host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "FJ-1")
            host.Put("cpljackets", "1", "{""Id"": 1, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""TRGCCPLJacket"", ""PolicyNumber"": ""L-1""}")
            host.Put("cpljackets", "2", "{""Id"": 2, ""CPLorJacket"": ""PolicyJacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""TRGCCPLJacket"", ""PolicyNumber"": ""P-1""}")
            ' Three clicks give two messages, because switching to jackets shows none.
            Assert.Equal({"Failed to Update", "Failed to Void"}, host.Job(Of FormsJob)().OrderClicks(host.DataPath, "TRGCCPLJacket", "L-1/Update", "jackets", "P-1/Void"))
        End Using
    End Sub

    <Fact>
    Public Sub JalrovioClosesOnAFileWhosePropertyIsKeptButNotItsRecord()
        Using host As New PartnerFormHost(7353)
            ' Only a property record is written for JR-2, with no master record, unlike AddFile.
            Dim engine As New DbRoutines
            engine.InitializeCodebase(host.DataPath)
            Dim props As New PropertyDAL(host.DataPath, engine)
            Dim prop = props.Initialize_Field_Values()
            prop.PROPSTATE = "Florida"
            Assert.True(props.AddRecord(prop, "JR-2"))
            engine.FinishCodebase()
            ' The form reports the missing file and is no longer visible.
            Assert.Equal({"File not found. ", "False"}, host.Job(Of FormsJob)().JalrovioOpened(host.DataPath, "JR-2"))
        End Using
    End Sub

    <Fact>
    Public Sub JalrovioOrdersALetterAndAJacketForTheFirmsOfficeAndLists()
        ' The answers chain the steps: the firms answer gives the firm, office and underwriter
        ' defaults, the CPL types give the letter type and its named values, and the jacket types
        ' give J1.
        Using api As New PartnerAnswers(5258, New Dictionary(Of String, String) From {
                {"JALROVIO/Title/GetFirms", "{""success"": true, ""firmloaded"": true, ""firms"": {""F1"": ""First Firm""}, ""firmID"": ""F1"", ""offices"": {""101"": ""Main Office""}, " &
                    """officeID"": ""101"", ""underWriters"": {""U1"": ""Underwriter One""}, ""UnderwriterCode"": ""U1"", ""enableUWR"": true}"},
                {"JALROVIO/CPLJacket/JALROVIOGetCPLTypes", "{""success"": true, ""CPlTypes"": [{""TypeId"": ""T1"", ""Description"": ""Closing Protection Letter"", " &
                    """AGENTNET_NAME_VALUES"": {""AGENTNET_NAME_VALUE"": [{""Name"": ""CoveredPartyType"", ""Value"": ""LENDER""}, {""Name"": ""CoveredPartyType"", ""Value"": ""BORROWER""}]}}]}"},
                {"JALROVIO/CPLJacket/JALROVIOGetCPL", "{""success"": true, ""policyNumber"": ""CPL-9"", ""documents"": [{""documentName"": ""CPL_9.pdf"", ""base64"": """ & JacketPdf & """}]}"},
                {"JALROVIO/CPLJacket/JALROVIOGetJacketTypes", "{""success"": true, ""types"": [{""TypeId"": ""J1"", ""TypeCode"": ""LP"", ""Description"": ""Loan Policy""}]}"},
                {"JALROVIO/CPLJacket/JALROVIOGetJacket", "{""success"": true, ""policyNumber"": ""LP-1"", ""JacketID"": ""JK-1"", ""documents"": [{""documentName"": ""Jacket_LP-1.pdf"", ""base64"": """ & JacketPdf & """}]}"}}),
              host As New PartnerFormHost(5257, api.Address)
            AddFile(host, "JR-1")
            Dim result = host.Job(Of FormsJob)().JalrovioOrders(host.DataPath)
            ' Expected: the picked defaults, the radio states with the jacket type, no messages,
            ' and both filed PDFs.
            Assert.Equal({"First Firm/Main Office/Underwriter One/Closing Protection Letter", "True False Loan Policy", "", "%PDF jacket", "%PDF jacket"}, result)
            Dim letter = api.Received("JALROVIO/CPLJacket/JALROVIOGetCPL")
            ' Of the two CoveredPartyType values offered, the letter request carries only LENDER.
            For Each part In {"""OfficeID"":""101""", """UWCode"":""U1""", """firmID"":""F1""", """TypeId"":""T1""", """namedValues"":[{""Name"":""CoveredPartyType"",""Value"":""LENDER""}]", """fileNo"":""JR-1"""}
                Assert.Contains(part, letter)
            Next
            Assert.Contains("""TypeId"":""J1""", api.Received("JALROVIO/CPLJacket/JALROVIOGetJacket"))
            Dim orders = Stored(host, "cpljackets")
            ' Two orders are filed: the letter under its policy number and the jacket under its
            ' JacketID.
            Assert.Equal(2, orders.Length)
            Assert.Contains(orders, Function(o) o.Contains("""CPLorJacket"": ""CPL""") AndAlso o.Contains("""PolicyNumber"": ""CPL-9"""))
            Assert.Contains(orders, Function(o) o.Contains("""CPLorJacket"": ""PolicyJacket""") AndAlso o.Contains("""PolicyId"": ""JK-1"""))
        End Using
    End Sub

End Class
