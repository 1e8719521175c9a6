' Drives the welteTix Order Express, buyer/seller and classic import forms through
' OrderExpressJob, and checks what they list, show and keep. Each test puts client, order, sheet
' or file records in backEnd and gets a job from backEnd.Job. It then checks the strings a job
' method returns, or what was written to backEnd.Store, the company's DBF files, an archive folder
' or the temp folder. Job methods that use an engine open their own DbRoutines on dataPath and
' finish it before returning, so the test can open the same files afterwards. Forms are driven by
' passing handler names to Invoke; their messages are handled by Answering or closed by a Windows
' Forms timer that ticks while a handler waits.
Imports System.ComponentModel

''' <summary>
''' Order Express orders and buyer/seller sheets put in the back end's stand-in by hand, as 010 lists and
''' works them: OrderExpressOrders' new and rejected tabs and their Revert command, a sheet deleted from
''' BuyerSeller's list, the company users its Manage Users adds and deletes, notes sent back on an order.
''' </summary>
<Collection("Forms")>
Public Class OrderExpressTests

    ''' <summary>
    ''' Inheriting MarshalByRefObject lets backEnd's job be called from the test across application
    ''' domains. No state is kept between calls apart from the credentials.
    ''' </summary>
    Public Class OrderExpressJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' These credentials are used by every form in this job except SponsorOrders, which signs
        ''' in as the user it is given.
        ''' </summary>
        Private ReadOnly ann As New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com", .userPassword = "pw"}

        ''' <summary>The order numbers on the new orders tab and on the rejected orders tab.</summary>
        Public Function Orders() As String()
            Using form As New welteTix.OrderExpressOrders With {.clientId = 7, .creds = ann}
                ' The worker handlers are called directly, with empty arguments, not through
                ' RunWorkerAsync, so newOrders and rejectedOrders are filled by the time Invoke
                ' returns.
                Invoke(form, "_newOrdersThread_DoWork", form, New DoWorkEventArgs(Nothing))
                Invoke(form, "_rejectedOrdersThread_DoWork", form, New DoWorkEventArgs(Nothing))
                ' New order numbers are sorted; rejected orders keep their order and carry their
                ' reason. OE-3 belongs to underwriter 8, so client 7 never lists it.
                Return {"new " & String.Join(",", CType(Member(form, "newOrders"), List(Of welteTix.tblTitlePlantRequest)).Select(Function(o) o.OrderNumber).OrderBy(Function(n) n)),
                        "rejected " & String.Join(",", CType(Member(form, "rejectedOrders"), List(Of welteTix.tblTitlePlantRequest)).Select(Function(o) $"{o.OrderNumber} {o.AcceptRejectReason}"))}
            End Using
        End Function

        ''' <summary>The rejected orders tab's Revert command on an order, then the reload of every tab.</summary>
        Public Sub Revert(orderNumber As String)
            Using form As New welteTix.OrderExpressOrders With {.clientId = 7, .creds = ann}
                Invoke(form, "_rejectedOrdersThread_DoWork", form, New DoWorkEventArgs(Nothing))
                Dim grid = CType(Member(form, "uxRejectedOrdersGrid"), Telerik.WinControls.UI.RadGridView)
                ' Only the list was filled by the handler above, so the grid is bound to it here
                ' before a row can be found in it.
                grid.DataSource = CType(Member(form, "rejectedOrders"), List(Of welteTix.tblTitlePlantRequest))
                Dim row = grid.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.tblTitlePlantRequest).OrderNumber = orderNumber)
                ' The command cell's handler runs as for a click on Revert in that order's row.
                Invoke(form, "uxRejectedOrdersGrid_CommandCellClick", grid, New Telerik.WinControls.UI.GridViewCellEventArgs(row, grid.Columns("Revert"), Nothing))
                ' The reload after Revert goes through the tabs' background workers. DoEvents
                ' keeps the message loop turning so their completions, which come through that
                ' loop, can arrive before the form is disposed.
                For Each worker In {"_inProgressOrdersThread", "_updateOrdersThread", "_checkdownOrdersThread", "_completedOrdersThread", "_rejectedOrdersThread", "_canceledOrdersThread", "_reviewOrdersThread"}
                    While CType(Member(form, worker), BackgroundWorker).IsBusy
                        Application.DoEvents()
                    End While
                Next
            End Using
        End Sub

        ''' <summary>BuyerSeller's list of sheets (name and type); with delete, the first is deleted first.</summary>
        Public Function Sheets(delete As Boolean) As String
            Using form As New welteTix.BuyerSeller With {.clientId = 7, .creds = ann}
                ' The unprocessed sheets of client 7 are loaded into uxBuyerSellerGrid.
                Invoke(form, "GetUnprocessedBuyerSellerInfoByClientID")
                Dim grid = CType(Member(form, "uxBuyerSellerGrid"), Telerik.WinControls.UI.RadGridView)
                ' The first row's Delete cell is invoked, and Answering is given "Yes" for the
                ' confirmation; the list read below is the one left after the delete.
                If delete Then Answering(Sub() Invoke(form, "uxBuyerSellerGrid_CommandCellClick", grid,
                                                      New Telerik.WinControls.UI.GridViewCellEventArgs(grid.Rows(0), grid.Columns("Delete"), Nothing)), "Yes")
                ' BsName and BsType are read through Member on each bound item and joined with a
                ' space.
                Return String.Join(",", grid.Rows.Select(Function(r) CStr(Member(r.DataBoundItem, "BsName")) & " " & CStr(Member(r.DataBoundItem, "BsType"))))
            End Using
        End Function

        ''' <summary>Order Express's Manage Users: UserList's companies (the address book's cards), then a lender added
        ''' for one in the Users form and deleted again; the users listed after each.</summary>
        Public Function CompanyUsers(dataPath As String) As String()
            ' Under Mono, HttpUtility's first use in a second application domain swaps in the web configuration,
            ' which holds none of this domain's appSettings; an encoder set beforehand keeps it from looking.
            System.Web.Util.HttpEncoder.Current = New System.Web.Util.HttpEncoder()
            ' A separate engine is opened on dataPath just for UserList, and finished once its
            ' companies have been read.
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(dataPath)
            ' The card added here is what UserList lists as a company, and its name is the one the
            ' Users form is opened for.
            Call New CALMENO.DAL.DBF.CardsDAL(dataPath, engine).UpdateRecord(New CALMENO.DAL.EDMX.Models.Card With {.MCARDCODE = "BAY", .CARDNAME = "Bay Lending", .CARDCITY = "Tampa"})
            Dim companies As String
            ' args carries the client number, an empty file number and the data path.
            Using list As New welteTix.UserList With {.args = {"1007", "", dataPath}, .dbEngine = engine, .clientId = 7, .creds = ann}
                Invoke(list, "UserList_Load", list, EventArgs.Empty)
                companies = String.Join(",", CType(Member(list, "uxCompanies"), Telerik.WinControls.UI.RadGridView).Rows.Select(Function(r) CStr(r.Cells("CARDNAME").Value)))
            End Using
            ' The engine is finished before the Users form, which is not given it.
            engine.FinishCodebase()
            Using users As New welteTix.Users With {.UserCompanyName = "Bay Lending", .ClientId = 7, .Creds = ann}
                ' The lambda reads uxUsers each time it is called, so it gives the list after the
                ' save and again after the delete.
                Dim listed = Function() String.Join(",", CType(Member(users, "uxUsers"), Telerik.WinControls.UI.RadListControl).Items.Select(Function(i) i.Text))
                Invoke(users, "Users_Load", users, EventArgs.Empty)
                Invoke(users, "uxAddUser_Click", users, EventArgs.Empty)
                CType(Member(users, "uxEmail"), Telerik.WinControls.UI.RadTextBox).Text = "lou@bay.example"
                CType(Member(users, "uxFirstName"), Telerik.WinControls.UI.RadTextBox).Text = "Lou"
                ' The third entry of the user type list is chosen.
                CType(Member(users, "uxUserType"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 2
                ' Answering wraps the save, whose messages would otherwise wait for a reply.
                Answering(Sub() Invoke(users, "cmdSave_Click", users, EventArgs.Empty))
                Dim added = listed()
                ' The e-mail is typed again before the delete, which works on the address in that
                ' box; the test expects the list to be empty afterwards.
                CType(Member(users, "uxEmail"), Telerik.WinControls.UI.RadTextBox).Text = "lou@bay.example"
                Invoke(users, "uxDelete_Click", users, EventArgs.Empty)
                Return {companies, added, listed()}
            End Using
        End Function

        ''' <summary>OrderExpressUpdates (as the title search screen opens it, AddNotes) sends a note back on an order.</summary>
        Public Sub SendNote(dataPath As String, orderId As Long, note As String)
            ' AddNotes is set so the form opens for sending a note on order 4, with args holding
            ' client number, file number and path.
            Using form As New welteTix.OrderExpressUpdates With {.args = {"1007", "OE-1", dataPath}, .fileNo = "OE-1", .TitlePlantRequestID = orderId, .clientId = 7, .creds = ann, .AddNotes = True}
                Invoke(form, "OrderExpressUpdates_Load", form, EventArgs.Empty)
                CType(Member(form, "uxNotes"), Telerik.WinControls.UI.RadTextBox).Text = note
                ' The test reads the order record back from the store: one NotesDocs entry with
                ' this note and the sender's user name.
                Answering(Sub() Invoke(form, "uxSend_Click", form, EventArgs.Empty))
            End Using
        End Sub

        ''' <summary>A sponsor user's (not an admin's) new, in-progress, completed and rejected tabs: the order numbers on each.</summary>
        Public Function SponsorOrders(user As String) As String
            ' Only a user name is given; no password is needed to list a sponsor's orders.
            Using form As New welteTix.OrderExpressOrders With {.clientId = 7, .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = user}}
                ' With oeSponsorsOnly set, the tabs show only the orders this user created, and
                ' the test uses an address with a plus sign.
                SetMember(form, "oeSponsorsOnly", True)
                Dim tabs As New List(Of String)
                For Each kind In {"new", "inProgress", "completed", "rejected"}
                    ' Handler and list names are built from each kind, for example
                    ' "_inProgressOrdersThread_DoWork" and "inProgressOrders".
                    Invoke(form, $"_{kind}OrdersThread_DoWork", form, New DoWorkEventArgs(Nothing))
                    tabs.Add(String.Join(",", CType(Member(form, kind & "Orders"), List(Of welteTix.tblTitlePlantRequest)).Select(Function(o) o.OrderNumber)))
                Next
                Return String.Join(" ", tabs)
            End Using
        End Function

        ''' <summary>The Accept Order screen on an order whose parties are given (type and name): each buyer and seller listed, picked in turn, with the name it shows.</summary>
        Public Function PartiesShown(ParamArray parties As String()) As String()
            ' Each party is "Type:Name", split at the colon, so "Borrower:" gives a borrower with
            ' an empty name, which the test expects not to be listed.
            Dim order As New welteTix.TitlePlantCreate With {.parties = parties.Select(Function(p) New welteTix.Party With {.partytype = p.Split(":"c)(0), .name = p.Split(":"c)(1)}).ToList()}
            Using form As New welteTix.OrderExpress With {.args = {"1007", "", ""}, .email = "ann@example.com", .creds = ann, .myResponse = order}
                ' The load runs inside Answering, since it may raise messages.
                Answering(Sub() Invoke(form, "OrderExpress_Load", form, EventArgs.Empty))
                Dim shown As New List(Of String)
                For Each side In {"Buyer", "Seller"}
                    Dim list = CType(Member(form, $"ux{side}s"), Telerik.WinControls.UI.RadListControl)
                    ' The items are picked from the last one down to the first, and each pick is
                    ' followed by the full name the form shows for it. The co-borrower is listed
                    ' first, so the borrower comes out first here.
                    For i = list.Items.Count - 1 To 0 Step -1
                        list.SelectedIndex = i
                        shown.Add(list.Items(i).Text & "=" & CType(Member(form, $"ux{side}FullName"), Telerik.WinControls.UI.RadTextBox).Text)
                    Next
                Next
                Return shown.ToArray()
            End Using
        End Function
        ''' <summary>Order Express's classic import on an export file picked in its dialog: the property street and loan number it shows;
        ''' with acceptAs, the Orders screen opened on file openFile of the company, and the order accepted under that number
        ''' (its messages closed), and with acceptTwice accepted again if its Accept button is still on; with lastParties,
        ''' the phone and e-mail shown once the last buyer and the last seller are picked.</summary>
        Public Function ClassicImport(file As String, Optional dataPath As String = "", Optional openFile As String = "", Optional acceptAs As String = "", Optional acceptTwice As Boolean = False,
                                      Optional lastParties As Boolean = False) As String()
            ' Sixteen slots are made (indexes 0 to 15), of which only client number, open file
            ' number and data path are set.
            Dim args(15) As String
            args(0) = "1007" : args(1) = openFile : args(2) = dataPath
            Dim engine As CALMENO.DAL.DBF.DbRoutines = Nothing
            ' In a single-line If, both statements after Then belong to it, so the engine is
            ' created and opened only when dataPath is given.
            If dataPath <> "" Then engine = New CALMENO.DAL.DBF.DbRoutines : engine.InitializeCodebase(dataPath)
            Using form As New welteTix.OrderExpressClassicImport With {.args = args, .uwClientId = 7, .dbEngine = engine}
                ' While the load waits on a dialog, every visible form other than the import form
                ' is handled each 50 ms: one without an Open button is closed, and a file dialog
                ' is sent to the file.
                Using picker As New Timer With {.Interval = 50}
                    ' The count of entries typed, which picks the folder on the first Open and the
                    ' full file path afterwards.
                    Dim typed = 0
                    AddHandler picker.Tick, Sub()
                                                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
                                                    Dim all = Controls(box)
                                                    ' The ampersand is removed because a mnemonic shows
                                                    ' up in the button text as "&Open".
                                                    Dim open = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                                                    If open Is Nothing Then box.Close() : Continue For
                                                    ' The dialog's editable combo box gets the folder
                                                    ' first, then the file. For "/d/export.xml", "/d" is
                                                    ' typed and Open pressed, then "/d/export.xml" on
                                                    ' the next tick.
                                                    all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = If(typed = 0, Path.GetDirectoryName(file), file)
                                                    typed += 1
                                                    open.PerformClick()
                                                Next
                                            End Sub
                    picker.Start()
                    Invoke(form, "OrderExpressClassicImport_Load", form, EventArgs.Empty)
                End Using
                If acceptAs <> "" Then
                    ' The file number is typed before the accept, which uses it as the number of
                    ' the file created.
                    CType(Member(form, "uxFileNumber"), Control).Text = acceptAs
                    Answering(Sub() Invoke(form, "uxAcceptOrder_Click", form, EventArgs.Empty))
                    ' The second accept happens only if the button is still on after the first;
                    ' the test that passes acceptTwice checks that one property and its deed are
                    ' kept.
                    If acceptTwice AndAlso CType(Member(form, "uxAcceptOrder"), Control).Enabled Then Answering(Sub() Invoke(form, "uxAcceptOrder_Click", form, EventArgs.Empty))
                End If
                ' The engine is finished once the accepts are done, so the test can reopen the
                ' same files.
                If engine IsNot Nothing Then engine.FinishCodebase()
                If lastParties Then
                    Return {"Buyer", "Seller"}.SelectMany(Function(side)
                                                            Dim list = CType(Member(form, $"ux{side}s"), Telerik.WinControls.UI.RadListControl)
                                                            ' The last party on each side is picked, and its
                                                            ' phone and e-mail boxes are read.
                                                            list.SelectedIndex = list.Items.Count - 1
                                                            Return {CType(Member(form, $"ux{side}Phone"), Control).Text, CType(Member(form, $"ux{side}Email"), Control).Text}
                                                        End Function).ToArray()
                End If
                ' Without lastParties, the property street and loan number shown from the export
                ' are returned, "9 Bay Rd" and "LN-77" in the test.
                Return {CType(Member(form, "uxPropertyStreet"), Control).Text, CType(Member(form, "uxLoanNumber"), Control).Text}
            End Using
        End Function

        ''' <summary>The Accept Order screen's accept of order OE-9 (with fees, documents kept in the company) as the new file
        ''' fileNo, its sales price (and a lender's home and cell phones) given; the messages shown.</summary>
        Public Function AcceptNew(dataPath As String, fileNo As String, salesPrice As String, Optional lenderPhones As String() = Nothing) As String
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(dataPath)
            ' The order has no fees and only a sales price; a later test passes "TBD" there and
            ' expects the messages to mention it.
            Dim order As New welteTix.TitlePlantCreate With {.Fees = New List(Of welteTix.Fee), .additionalInfo = New welteTix.Additionalinfo With {.salesPrice = salesPrice}}
            ' One lender party carries the home and cell phone as given, in any format; the test
            ' checks the first one is stored as "(555) 123-4567".
            If lenderPhones IsNot Nothing Then order.parties = New List(Of welteTix.Party) From {New welteTix.Party With {.partytype = "Lender", .name = "First Bank", .homephone = lenderPhones(0), .cellphone = lenderPhones(1)}}
            Using form As New welteTix.OrderExpress With {.args = {"1007", "", dataPath}, .dbEngine = engine, .creds = ann, .uwClientId = 7, .orderNumber = "OE-9", .myResponse = order}
                CType(Member(form, "uxFileNumber"), Control).Text = fileNo
                ' PartnerFormHost.Answering returns the texts of the messages raised during the
                ' accept, joined here with " | ". An empty string means none were shown.
                Dim shown = PartnerFormHost.Answering(form, Sub() Invoke(form, "uxAcceptOrder_Click", form, EventArgs.Empty))
                engine.FinishCodebase()
                Return String.Join(" | ", shown)
            End Using
        End Function

        ''' <summary>The classic import's Accept button (enabled, colour) after each file number typed in turn; the company
        ''' holds file TAKEN-1.</summary>
        Public Function AcceptAfterTyping(dataPath As String, ParamArray numbers As String()) As String()
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(dataPath)
            Dim files As New welteTix.CcMasterDAL(dataPath, engine)
            ' The blank record for TAKEN-1 is added before the form opens, so that number is
            ' already in use while the numbers are typed.
            files.AddRecord(files.Initialize_Field_Values(), "TAKEN-1")
            Try
                Using form As New welteTix.OrderExpressClassicImport With {.args = {"1007", "", dataPath}, .dbEngine = engine, .uwClientId = 7}
                    Dim accept = CType(Member(form, "uxAcceptOrder"), Control)
                    ' ToArray runs every lambda while the form and engine are still open; a lazy
                    ' Select would otherwise run after both were disposed.
                    Return numbers.Select(Function(n)
                                              CType(Member(form, "uxFileNumber"), Control).Text = n
                                              ' Color.Name gives the colour's name, so the test
                                              ' expects "Green" for a free number and "Gray" for a
                                              ' taken one.
                                              Return $"{n} {accept.Enabled} {accept.BackColor.Name}"
                                          End Function).ToArray()
                End Using
            Finally
                ' The engine is finished even if the form throws.
                engine.FinishCodebase()
            End Try
        End Function

        ''' <summary>The Complete Order form's Double Time export of a file, run under a culture that writes dates with
        ''' dots: the .fpx written to the temp folder, else the messages shown (its upload dialog and messages are closed).</summary>
        Public Function DoubleTimeExport(fileNo As String) As String
            Dim written = Path.Combine(Path.GetTempPath(), fileNo & ".fpx")
            ' Any file left from an earlier run is deleted first, so only this export can pass the
            ' check below; File.Delete does nothing when the file is absent.
            File.Delete(written)
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Dim shown As New List(Of String)
            ' de-DE writes dates as day.month.year with dots, so the test's slash-dated
            ' closingDate shows the export doesn't follow the thread's culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                Using form As New welteTix.OrderExpressSubmitDocuments With {.args = {"1007", fileNo, ""}, .fileNo = fileNo, .clientId = 7, .creds = ann}
                    shown = PartnerFormHost.Answering(form, Sub() Invoke(form, "ExportDoubleTime"))
                End Using
            Finally
                ' The thread's culture is restored even if the export throws, so later code on
                ' this thread isn't affected.
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            ' No file means the export failed; the messages shown are returned in its place.
            If Not File.Exists(written) Then Return String.Join(" | ", shown)
            Dim text = File.ReadAllText(written)
            File.Delete(written)
            Return text
        End Function

        ''' <summary>The Complete Order form's LandTech export of a file: the texts of the requirements, exceptions and
        ''' legals of the .xml written to the temp folder ('|' between them), else the messages shown.</summary>
        Public Function LandTechExport(dataPath As String, fileNo As String) As String()
            Dim written = Path.Combine(Path.GetTempPath(), fileNo & ".xml")
            ' A leftover file from an earlier run is deleted, as in DoubleTimeExport.
            File.Delete(written)
            Dim shown As List(Of String)
            Using form As New welteTix.OrderExpressSubmitDocuments With {.args = {"1007", fileNo, dataPath}, .fileNo = fileNo, .clientId = 7, .creds = ann}
                shown = PartnerFormHost.Answering(form, Sub() Invoke(form, "ExportLandTech"))
            End Using
            If Not File.Exists(written) Then Return shown.ToArray()
            Dim doc As New Xml.XmlDocument
            doc.Load(written)
            File.Delete(written)
            ' Each path is read under APPLICATION, and the trimmed texts of its nodes are joined
            ' with "|", so a missing section gives an empty string.
            Return {"REQUIREMENTS/REQUIREMENT", "EXCEPTIONS/EXCEPTION", "DESCRIPTIONS/DESCRIPTION/LEGAL"}.
                Select(Function(x) String.Join("|", doc.SelectNodes("APPLICATION/" & x).Cast(Of Xml.XmlNode)().Select(Function(n) n.InnerText.Trim()))).ToArray()
        End Function

        ''' <summary>
        ''' Collects every control under the parent, at any depth, so a dialog's nested buttons and
        ''' combo boxes can be found.
        ''' </summary>
        Private Shared Function Controls(parent As Control) As List(Of Control)
            Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c))).ToList()
        End Function
    End Class

    <Fact>
    Public Sub OrdersPutInTheStoreAreListedByStatusAndARevertedOneIsNewAgain()
        Using backEnd As New BackEndStandIn(5192)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            For Each order In {"1 Created", "2 Rejected"}
                Dim n = order.Split(" "c)
                ' Orders 1 (Created) and 2 (Rejected) belong to underwriter 7. Doubled braces in
                ' the interpolated string give literal JSON braces.
                backEnd.Put("orderexpressorders", n(0), $"{{ ""TitlePlantRequestID"": {n(0)}, ""OrderNumber"": ""OE-{n(0)}"", ""UnderWriterClientID"": 7, ""ClientID"": 9, ""OrderStatus"": ""{n(1)}"",
                    ""AcceptRejectReason"": ""No such parcel"", ""CreatedBy"": ""agent@example.com"", ""CreatedDateTime"": ""2024-05-01T09:00:00"", ""RequestContent"": {{ ""orderTypeDescription"": ""Search"" }} }}")
            Next
            ' Order 3 belongs to underwriter 8 and must not show for client 7.
            backEnd.Put("orderexpressorders", "3", "{ ""TitlePlantRequestID"": 3, ""OrderNumber"": ""OE-3"", ""UnderWriterClientID"": 8, ""OrderStatus"": ""Created"", ""CreatedDateTime"": ""2024-05-01T09:00:00"" }")
            Dim job = backEnd.Job(Of OrderExpressJob)()
            Assert.Equal({"new OE-1", "rejected OE-2 No such parcel"}, job.Orders())

            job.Revert("OE-2")
            ' After Revert, OE-2 is new again, and the rejected tab's String.Join over nothing
            ' leaves "rejected " with a trailing space.
            Assert.Equal({"new OE-1,OE-2", "rejected "}, job.Orders())
        End Using
    End Sub

    <Fact>
    Public Sub ADeletedBuyerSellerSheetLeavesTheList()
        Using backEnd As New BackEndStandIn(5193)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("buyersellersheets", "1", "{ ""id"": 1, ""ClientID"": 7, ""CCMasterID"": 0, ""PlayerType"": ""buyer"", ""PlayerFirstName"": ""Sam"", ""PlayerLastName"": ""Buyer"", ""sortOrder"": 1, ""CreatedDateTime"": ""2024-05-01T09:00:00"" }")
            backEnd.Put("buyersellersheets", "2", "{ ""id"": 2, ""ClientID"": 7, ""CCMasterID"": 0, ""PlayerType"": ""seller"", ""PlayerFirstName"": ""Sue"", ""PlayerLastName"": ""Seller"", ""sortOrder"": 0, ""CreatedDateTime"": ""2024-04-01T09:00:00"" }")
            Dim job = backEnd.Job(Of OrderExpressJob)()
            Assert.Equal("Sam Buyer Buyer 1,Sue Seller Seller", job.Sheets(False))
            ' Deleting the first row leaves only the seller sheet.
            Assert.Equal("Sue Seller Seller", job.Sheets(True))
        End Using
    End Sub

    <Fact>
    Public Sub CompanyUsersAddedForOrderExpressAreListedUntilDeleted()
        Using backEnd As New BackEndStandIn(5331)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of OrderExpressJob)()
            ' The card is listed as a company, the added user's e-mail is listed after the save,
            ' and the list is empty after the delete.
            Assert.Equal({"Bay Lending", "lou@bay.example", ""}, job.CompanyUsers(backEnd.DataPath))
        End Using
    End Sub

    <Fact>
    Public Sub NotesSentBackOnAnOrderAreKeptWithIt()
        Using backEnd As New BackEndStandIn(5412)
            backEnd.Put("orderexpressorders", "4", "{ ""TitlePlantRequestID"": 4, ""OrderNumber"": ""OE-4"", ""UnderWriterClientID"": 7, ""OrderStatus"": ""In Progress"" }")
            backEnd.Job(Of OrderExpressJob)().SendNote(backEnd.DataPath, 4, "Survey attached")
            ' Single throws unless the order holds exactly one note entry.
            Dim sent = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(backEnd.Store, "orderexpressorders", "4.json")))("NotesDocs").Single()
            Assert.Equal({"Survey attached", "ann@example.com"}, {CStr(sent("Notes")), CStr(sent("emailID"))})
        End Using
    End Sub

    <Fact>
    Public Sub ASponsorWhoseAddressHasAPlusSeesTheOrdersHeSent()
        Using backEnd As New BackEndStandIn(6531)
            For Each order In {"1 Created", "2 In Progress", "3 Completed", "4 Rejected"}
                Dim n = order.Split({" "c}, 2)
                backEnd.Put("orderexpressorders", n(0), $"{{ ""TitlePlantRequestID"": {n(0)}, ""OrderNumber"": ""OE-{n(0)}"", ""UnderWriterClientID"": 7, ""OrderStatus"": ""{n(1)}"",
                    ""CreatedBy"": ""ann+orders@example.com"", ""CreatedDateTime"": ""2024-05-01T09:00:00"" }}")
            Next
            ' All four tabs list their one order each, because every order was created by the
            ' sponsor whose address has a plus sign.
            Assert.Equal("OE-1 OE-2 OE-3 OE-4", backEnd.Job(Of OrderExpressJob)().SponsorOrders("ann+orders@example.com"))
        End Using
    End Sub

    <Fact>
    Public Sub EachBuyerAndSellerPickedOnTheAcceptScreenShowsThatPartysDetails()
        Using backEnd As New BackEndStandIn(6532)
            ' The co-borrower and co-seller come first in the order; a borrower without a name is not listed.
            Dim shown = backEnd.Job(Of OrderExpressJob)().PartiesShown("CoBorrower:Cora Co", "Borrower:Bob Main", "CoSeller:Cole Co", "Seller:Sue Main")
            ' Each list is read from the end, so the main borrower comes before the co-borrower
            ' and the seller before the co-seller; each shows its own name.
            Assert.Equal({"Bob Main=Bob Main", "Cora Co=Cora Co", "Sue Main=Sue Main", "Cole Co=Cole Co"}, shown)
            ' The borrower with no name is left out, so only the co-borrower is listed.
            Assert.Equal({"Cora Co=Cora Co"}, backEnd.Job(Of OrderExpressJob)().PartiesShown("Borrower:", "CoBorrower:Cora Co"))
        End Using
    End Sub

    <Fact>
    Public Sub TheClassicImportShowsTheExportFilePickedInItsDialog()
        Using backEnd As New BackEndStandIn(6533)
            Dim export = Path.Combine(backEnd.DataPath, "export.xml")
            ' The export has a loan number and one property with a street.
            File.WriteAllText(export, "<CC_Export><CC_File><CCMASTER><LOANNO>LN-77</LOANNO></CCMASTER><PROPERTY><PROPIDENT/><PROPSTREET>9 Bay Rd</PROPSTREET></PROPERTY></CC_File></CC_Export>")
            ' Slashes are turned forward so the path can be typed into the file dialog's box.
            Assert.Equal({"9 Bay Rd", "LN-77"}, backEnd.Job(Of OrderExpressJob)().ClassicImport(export.Replace("\"c, "/"c)))
        End Using
    End Sub

    <Fact>
    Public Sub TheClassicImportShowsNoPhoneOrEmailForAPartyPickedWithoutThem()
        Using backEnd As New BackEndStandIn(7656)
            Dim export = Path.Combine(backEnd.DataPath, "export.xml")
            ' The first buyer has phone 1 and e-mail 1, and the first seller has phone 2 and
            ' e-mail 3; the second buyer and seller have none.
            File.WriteAllText(export, "<CC_Export><CC_File><CCMASTER/>" &
                "<BSINFO><BSFLAG>B</BSFLAG><BSNAME>Ann Buyer</BSNAME><BSPHONE1>727-555-0100</BSPHONE1><BSEMAIL1>ann@example.com</BSEMAIL1></BSINFO><BSINFO><BSFLAG>B</BSFLAG><BSNAME>Bob Buyer</BSNAME></BSINFO>" &
                "<BSINFO><BSFLAG>S</BSFLAG><BSNAME>Sue Seller</BSNAME><BSPHONE2>727-555-0199</BSPHONE2><BSEMAIL3>sue@example.com</BSEMAIL3></BSINFO><BSINFO><BSFLAG>S</BSFLAG><BSNAME>Sam Seller</BSNAME></BSINFO>" &
                "</CC_File></CC_Export>")
            ' The first buyer and seller are shown first; the second of each has neither.
            Assert.Equal({"", "", "", ""}, backEnd.Job(Of OrderExpressJob)().ClassicImport(export.Replace("\"c, "/"c), lastParties:=True))
        End Using
    End Sub

    <Fact>
    Public Sub TheClassicImportsAcceptTurnsOffForAFileNumberAlreadyTaken()
        Using backEnd As New BackEndStandIn(6741)
            ' FREE-1 leaves the button on and green; TAKEN-1, already in the company, turns it off
            ' and gray.
            Assert.Equal({"FREE-1 True Green", "TAKEN-1 False Gray"}, backEnd.Job(Of OrderExpressJob)().AcceptAfterTyping(backEnd.DataPath, "FREE-1", "TAKEN-1"))
        End Using
    End Sub

    <Fact>
    Public Sub AClassicImportAcceptedUnderANewNumberBecomesThatFileNotTheOneOpen()
        Using backEnd As New BackEndStandIn(6743)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(backEnd.DataPath)
            Dim files As New welteTix.CcMasterDAL(backEnd.DataPath, engine)
            Dim open = files.Initialize_Field_Values()
            open.LOANNO = "LN-1"
            ' OPEN-1 is the file open in the form and has its own loan number, LN-1.
            files.AddRecord(open, "OPEN-1")
            engine.FinishCodebase()
            Dim export = Path.Combine(backEnd.DataPath, "export.xml")
            File.WriteAllText(export, "<CC_Export><CC_File><CCMASTER><LOANNO>LN-77</LOANNO></CCMASTER><PROPERTY><PROPIDENT/><PROPSTREET>9 Bay Rd</PROPSTREET></PROPERTY></CC_File></CC_Export>")
            ' The classic import is opened on OPEN-1 and accepted as NEW-1.
            backEnd.Job(Of OrderExpressJob)().ClassicImport(export.Replace("\"c, "/"c), backEnd.DataPath, "OPEN-1", "NEW-1")
            ' The same engine object is opened again after the job finished its own engine on this
            ' path.
            engine.InitializeCodebase(backEnd.DataPath)
            ' The null-conditional operators give Nothing for a file that wasn't written, instead
            ' of throwing.
            Dim kept = {"OPEN-1", "NEW-1"}.Select(Function(n) files.GetRecord(n)?.LOANNO?.Trim()).ToArray()
            engine.FinishCodebase()
            Assert.Equal({"LN-1", "LN-77"}, kept)
        End Using
    End Sub

    <Fact>
    Public Sub AClassicImportAcceptedAgainAfterTheOrderWasRefusedKeepsOnePropertyWithItsDeed()
        Using backEnd As New BackEndStandIn(6887)
            Dim export = Path.Combine(backEnd.DataPath, "export.xml")
            File.WriteAllText(export, "<CC_Export><CC_File><CCMASTER><LOANNO>LN-2</LOANNO></CCMASTER><PROPERTY><PROPIDENT/><PROPSTREET>9 Bay Rd</PROPSTREET><DEEDS><PROPID/><GRANTEE>Ann Buyer</GRANTEE></DEEDS></PROPERTY></CC_File></CC_Export>")
            ' The back end refuses the order (the file is not in it), so the screen stays open.
            backEnd.Job(Of OrderExpressJob)().ClassicImport(export.Replace("\"c, "/"c), backEnd.DataPath, "", "NEW-2", True)
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(backEnd.DataPath)
            Dim kept = {String.Join(",", New welteTix.PropertyDAL(backEnd.DataPath, engine).GetRecord("NEW-2").Select(Function(p) p.PROPIDENT)),
                        String.Join(",", New welteTix.DeedsDAL(backEnd.DataPath, engine).GetRecord("NEW-2").Select(Function(d) d.PROPID))}
            engine.FinishCodebase()
            ' One property with ident 1, and one deed tied to it, remain after the second accept.
            Assert.Equal({"1", "1"}, kept)
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderAcceptedAsAFileNumberWithASlashKeepsItsRequestDataAndIsCompleted()
        Using backEnd As New BackEndStandIn(6861)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("orderexpressorders", "9", "{ ""TitlePlantRequestID"": 9, ""OrderNumber"": ""OE-9"", ""UnderWriterClientID"": 7, ""OrderStatus"": ""In Progress"" }")
            ' An empty result means no messages were raised during the accept.
            Assert.Equal("", backEnd.Job(Of OrderExpressJob)().AcceptNew(backEnd.DataPath, "AB/12", ""))
            ' The slash in AB/12 appears as "!" in the archive folder and file names, for example
            ' AB!12_RequestData.txt.
            Assert.True(File.Exists(backEnd.Company & "DATA/ARCHIVE DOCUMENTS/AB!12/AB!12_RequestData.txt"))
            ' The accepted order's status in the store is Completed.
            Assert.Equal("Completed", CStr(Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(backEnd.Store, "orderexpressorders", "9.json")))("OrderStatus")))
        End Using
    End Sub

    <Fact>
    Public Sub AnAcceptThatFailsOnTheOrdersDataSaysSo()
        Using backEnd As New BackEndStandIn(6862)
            ' A sales price of "TBD" fails the accept, and the messages shown mention it.
            Assert.Contains("TBD", backEnd.Job(Of OrderExpressJob)().AcceptNew(backEnd.DataPath, "AB-13", "TBD"))
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderAcceptedWithALendersPhonesWrittenAnyWayStoresThemAsNumbers()
        Using backEnd As New BackEndStandIn(6889)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("orderexpressorders", "9", "{ ""TitlePlantRequestID"": 9, ""OrderNumber"": ""OE-9"", ""UnderWriterClientID"": 7, ""OrderStatus"": ""In Progress"" }")
            ' The home phone is written with dots and the cell phone is only seven digits.
            Assert.Equal("", backEnd.Job(Of OrderExpressJob)().AcceptNew(backEnd.DataPath, "PH-1", "", {"555.123.4567", "555-1234"}))
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(backEnd.DataPath)
            Dim phone = New welteTix.CcMasterDAL(backEnd.DataPath, engine).GetRecord("PH-1").LENDPHONE1.Trim()
            engine.FinishCodebase()
            Assert.Equal("(555) 123-4567", phone)
        End Using
    End Sub

    <Fact>
    Public Sub TheDoubleTimeExportOfACashSaleMarksTheMissingRateNilAndWritesDatesWithSlashes()
        Using backEnd As New BackEndStandIn(6701)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            ' The file record has a close date but empty party, property and parcel lists, with no
            ' loan or rate.
            backEnd.Put("files", "1", "{ ""CCMaster"": { ""CCMasterID"": 1, ""ClientID"": 7, ""FILENO"": ""DT-1"", ""CLOSEDATE"": ""2024-05-31T00:00:00"" }, ""BSInfo"": [], ""Bscorp"": [], ""Property"": [], ""Parcel"": [] }")
            Dim exported = backEnd.Job(Of OrderExpressJob)().DoubleTimeExport("DT-1")
            Assert.StartsWith("<?xml", exported)
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(exported)
            Dim xsi = "http://www.w3.org/2001/XMLSchema-instance"
            ' The missing rate and loan amount carry xsi:nil="true" rather than being left out.
            Assert.Equal("true", CType(doc.SelectSingleNode("//interestRate"), Xml.XmlElement).GetAttribute("nil", xsi))
            Assert.Equal("true", CType(doc.SelectSingleNode("//loanAmount"), Xml.XmlElement).GetAttribute("nil", xsi))
            ' The closing date is written with slashes, month first, even though the thread's
            ' culture uses dots.
            Assert.Equal("05/31/2024", doc.SelectSingleNode("//closingDate").InnerText)
        End Using
    End Sub

    <Fact>
    Public Sub TheLandTechExportListsEachParcelTextOnceUnderItsOwnHeading()
        Using backEnd As New BackEndStandIn(6742)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            ' Each parcel belongs to property 1 and holds its text inside an RTF group; "\\rtf1"
            ' in the JSON reads as \rtf1.
            Dim parcel = Function(type As String, text As String) $"{{ ""PROPID"": 1, ""TYPECODE"": ""{type}"", ""TEXT"": ""{{\\rtf1 {text}}}"" }}"
            Dim file = Function(id As Integer, fileNo As String, parcels As String) $"{{ ""CCMaster"": {{ ""CCMasterID"": {id}, ""ClientID"": 7, ""FILENO"": ""{fileNo}"" }}, ""TiCommit"": {{}}, ""TiLender"": {{}}, ""TiOwner"": {{}}, ""BSInfo"": [], ""Bscorp"": [],
                ""Property"": [ {{ ""PROPIDENT"": 1, ""PROPSTREET"": ""9 Bay Rd"" }} ], ""Parcel"": [ {parcels} ] }}"
            ' LT-1 has one CR parcel whose text holds two requirements separated by "[#]".
            backEnd.Put("files", "1", file(1, "LT-1", parcel("CR", "Pay the taxes.[#]Record the deed.")))
            ' LT-2 has one parcel each of CR, CAR, CE and LGL.
            backEnd.Put("files", "2", file(2, "LT-2", String.Join(", ", parcel("CR", "Pay the taxes."), parcel("CAR", "Release the lien."), parcel("CE", "Easement of record."), parcel("LGL", "Lot 4, Block 2"))))
            Dim job = backEnd.Job(Of OrderExpressJob)()
            ' The "[#]" separator gives two requirement entries, and there are no exceptions or
            ' legals.
            Assert.Equal({"Pay the taxes.|Record the deed.", "", ""}, job.LandTechExport(backEnd.DataPath, "LT-1"))
            ' CR and CAR both go under requirements, CE under exceptions and LGL under legals.
            ' Nothing is carried over from LT-1.
            Assert.Equal({"Pay the taxes.|Release the lien.", "Easement of record.", "Lot 4, Block 2"}, job.LandTechExport(backEnd.DataPath, "LT-2"))
        End Using
    End Sub

End Class
