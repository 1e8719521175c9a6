''' <summary>
''' The services gateway's partner families through ccData.StartProgram as 009 starts them (GatewayRun),
''' against the back end stand-in with the partners and their lists put in its store.
''' </summary>
<Collection("Forms")>
Public Class GatewayPartnersTests

    ''' <summary>
    ''' Three lien entries are stored: one gives its states as a JSON array, one as a
    ''' comma-separated string, and one covers another state only. The expected partners note lists
    ''' the first two for the file's state and leaves out the third, so both forms of States must be
    ''' read and matched. The names in that note are joined with a comma and a space.
    ''' </summary>
    <Fact>
    Public Sub LienSectionListsTheStatesPartnersAndIntegrityOrdersWithTheTypePicked()
        Using run As New GatewayRun("GW-1", "FL", "Pinellas")
            run.Put("gatewaypartners/ils.json", "{ ""Section"": ""Lien"", ""ShortName"": ""Integrity Lien Search"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/sky.json", "{ ""Section"": ""Lien"", ""ShortName"": ""Skyline Lien Search"", ""States"": ""GA, FL"" }")
            run.Put("gatewaypartners/ga.json", "{ ""Section"": ""Lien"", ""ShortName"": ""PropLogix"", ""States"": [""GA""] }")
            run.Put("partnerlists/ils.json", "{ ""Partner"": ""Integrity Lien Search"", ""List"": ""OrderTypes"", ""Items"": [ { ""OrderTypeID"": 4, ""OrderTypeDescription"": ""Municipal"" }, { ""OrderTypeID"": 7, ""OrderTypeDescription"": ""Permits"" } ] }")
            run.Credentials("Integrity Lien Search", "cust-9")

            ' Each step is form, verb, control and arguments, and the returned notes pair up with
            ' the steps in the assertion. A note step yields "control: value", and a rows step
            ' yields one "row:" entry per expected row, with the named columns joined by spaces.
            ' Every run ends with a result note. Here pick uses a zero-based index: index 1 is the
            ' second order type, id 7, which the request below must carry.
            Dim noted = run.Start(1, "GW-1",
                "MainForm|partners", "MainForm|partner|Integrity Lien Search",
                "LienSearch|note|uxStreetTextBox", "LienSearch|pick|uxOrderTypesDropDown|1", "LienSearch|set|uxInstructionsTextBox|Gate 12",
                "LienSearch|press|uxGetLienSearchButton", "LienSearch|rows|uxLienSearchDocumentsGridView|1|OrderID,DocumentType,OrderStatus", "LienSearch|close")

            ' "row: 1 Permits Ordered" is OrderID 1, the picked type's description and the status,
            ' in the order the rows step names its columns.
            Assert.Equal({"partners: Integrity Lien Search, Skyline Lien Search", "uxStreetTextBox: 12 Main St", "row: 1 Permits Ordered", "result: **SUCCESS**"}, noted)
            ' Single fails if the press filed no lien search or more than one, so the one press
            ' must file exactly one record.
            Dim order = run.Records("liensearches").Single()
            ' UserNote comes from the instructions box filled by the set step, so that step must
            ' run before the press.
            Assert.Equal({"Integrity Lien Search", "Gate 12", "ann@example.com"}, {order("Partner").ToString(), order("UserNote").ToString(), order("Userid").ToString()})
            ' The request carries the picked type as "OrderType":7 without quotes, matching the
            ' numeric OrderTypeID in the stored list.
            Assert.Contains("""OrderType"":7", order("Request").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Here the order types list is a JSON object mapping each description to an id string, not an
    ''' array as for the other lien partner. The await step holds the steps until the drop-down
    ''' shows "Lien Search", so the press acts on the loaded list.
    ''' </summary>
    <Fact>
    Public Sub PropLogixLienSearchIsKeptAsARequiredItemNamedByItsOrderType()
        Using run As New GatewayRun("PL-1", "FL", "Pinellas", 6802)
            run.Put("gatewaypartners/pl.json", "{ ""Section"": ""Lien"", ""ShortName"": ""PropLogix"", ""States"": [""FL""] }")
            run.Put("partnerlists/pl.json", "{ ""Partner"": ""PropLogix"", ""List"": ""OrderTypes"", ""Items"": { ""Lien Search"": ""1"", ""Municipal Search"": ""5"" } }")
            ' Credentials gets a single name here, different from the gateway entry's short name;
            ' the order still goes through.
            run.Credentials("ProLienSearch")

            Dim noted = run.Start(1, "PL-1", "MainForm|partner|PropLogix", "PropLogixLienSearch|await|uxOrderTypesDropDown|Lien Search",
                "PropLogixLienSearch|press|uxGetLienSearchButton", "PropLogixLienSearch|rows|uxLienSearchDocumentsGridView|1|OrderID", "PropLogixLienSearch|close")
            Assert.Equal({"uxOrderTypesDropDown: Lien Search", "row: 1", "result: **SUCCESS**"}, noted)
            ' The required item is read back from the program's DBF data: InitializeCodebase on
            ' the run's data path comes before the DAL is built, and FinishCodebase after the
            ' read.
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(run.DataPath)
            ' GetRecord takes the file number; the assertion below expects exactly one item from
            ' it, dated today.
            Dim items = New welteTix.CritItemsDAL(run.DataPath, engine).GetRecord("PL-1")
            engine.FinishCodebase()
            ' TYPE is 20 characters wide: "Lien Search - PropLogix" is kept as far as it fits.
            Assert.Equal({$"Lien Search - PropLo {Today:MM/dd/yyyy}"}, items.Select(Function(c) $"{c.TYPE.Trim()} {c.ORDERDATE:MM/dd/yyyy}").ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Survey entries are filtered by county as well as state: both entries cover the file's state,
    ''' but only the one whose Counties holds the file's county is listed.
    ''' </summary>
    <Fact>
    Public Sub SurveyOrderFormAsksForThePhoneThenFilesTheOrderThatTheNextVisitLists()
        Using run As New GatewayRun("GW-2", "FL", "Pinellas")
            run.Put("gatewaypartners/williams.json", "{ ""Section"": ""Survey"", ""ShortName"": ""Williams Surveying"", ""States"": [""FL""], ""Counties"": [""Pinellas""] }")
            run.Put("gatewaypartners/other.json", "{ ""Section"": ""Survey"", ""ShortName"": ""BamaSurvey"", ""States"": [""FL""], ""Counties"": [""Dade""] }")

            ' The first press is made with no phone number, and the form refuses it with a
            ' message. The set step then fills the phone, and the second press files the order.
            Dim noted = run.Start(10, "GW-2",
                "MainForm|partners", "MainForm|partner|Williams Surveying", "PartnerEmailForm|note|uxCountyTextBox",
                "PartnerEmailForm|press|uxSubmitLienSearchButton", "PartnerEmailForm|set|uxPhoneNumberTextBox|727-555-0100", "PartnerEmailForm|press|uxSubmitLienSearchButton")
            ' The refusal message and the success result land in one notes list, in the order the
            ' steps raised them.
            Assert.Equal({"partners: Williams Surveying", "uxCountyTextBox: Pinellas", "message: Contact Name, Email, And Phone must be entered To submit the order.", "result: **SUCCESS**"}, noted)

            ' A second start for the same file opens the form with no ordering steps. It must list
            ' the order filed by the first start, so the order has to be kept in the store between
            ' starts.
            noted = run.Start(10, "GW-2", "MainForm|partner|Williams Surveying",
                "PartnerEmailForm|rows|uxLienSearchDocumentsGridView|1|OrderID,OrderStatus", "PartnerEmailForm|close")
            Assert.Equal({"row: 1 Ordered", "result: **SUCCESS**"}, noted)
            ' Single shows that the two presses together filed one survey: the refused press filed
            ' nothing.
            Assert.Equal("Williams Surveying", run.Records("surveys").Single()("Partner").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The gateway entry's short name opens the form, but the order record's Partner must hold the
    ''' name passed to Credentials, not that short name.
    ''' </summary>
    <Fact>
    Public Sub EliteSurveyOrderIsListedUnderTheNameItsFormAsksWith()
        Using run As New GatewayRun("GW-9", "FL", "Pinellas", 5301)
            run.Put("gatewaypartners/elite.json", "{ ""Section"": ""Survey"", ""ShortName"": ""EliteSurvey1"", ""States"": [""FL""] }")
            run.Credentials("Elite Property Research", "77")

            ' The note step expects the order type drop-down to show "Survey", though no list was
            ' put in the store for this partner.
            Dim noted = run.Start(10, "GW-9", "MainForm|partner|EliteSurvey1", "EPRSurvey|note|uxOrderTypesDropDown", "EPRSurvey|press|uxGetLienSearchButton",
                "EPRSurvey|rows|uxLienSearchDocumentsGridView|1|OrderID,DocumentType,OrderStatus", "EPRSurvey|close")
            Assert.Equal({"uxOrderTypesDropDown: Survey", "row: 1 Survey Ordered", "result: **SUCCESS**"}, noted)
            Assert.Equal("Elite Property Research", run.Records("liensearches").Single()("Partner").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Four lists are stored for the title partner, each keyed by state. Offices and underwriters
    ''' share one list, transaction types and business segments a second, and products and property
    ''' types a third. Firms are the fourth.
    ''' </summary>
    <Fact>
    Public Sub JalrovioTitleSearchAsksForTheOfficeThenOrdersTheProductAndListsTheSearch()
        Using run As New GatewayRun("GW-10", "FL", "Pinellas", 5302)
            run.Put("gatewaypartners/jal.json", "{ ""Section"": ""Title"", ""ShortName"": ""JALROVIO"", ""States"": [""FL""] }")
            run.Put("partnerlists/firms.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Firms"", ""Items"": { ""FL"": { ""10"": ""Sample Title Firm"" } } }")
            run.Put("partnerlists/offices.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Offices"", ""Items"": { ""FL"": { ""offices"": { ""101"": ""Tampa"", ""102"": ""Miami"" }, ""underWriters"": { ""FNT"": ""Fidelity National"" } } } }")
            run.Put("partnerlists/types.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""TransactionBusSegments"", ""Items"": { ""FL"": { ""transactionType"": { ""1"": ""Sale w/Mortgage"" }, ""businessSegment"": { ""1"": ""Residential"", ""2"": ""Commercial"" } } } }")
            run.Put("partnerlists/products.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""ProductPropTypes"", ""Items"": { ""FL"": { ""productTypes"": [ { ""productID"": ""501"", ""ProductDescr"": ""Full Search"", ""ProductIdCode"": ""FS"" } ], ""propTypes"": { ""SFR"": ""Single Family Residence"" } } } }")
            run.Credentials("JALROVIO")

            ' The press after pick uxOffice|0 is refused with a message that names Office among
            ' the fields to fill. pick uxOffice|2 then selects office 102, the second stored
            ' office, which the filed request must carry. So index 0 is an empty entry ahead of
            ' the offices.
            Dim noted = run.Start(3, "GW-10", "MainForm|partner|JALROVIO", "JalsaLorTitleSearch|pick|uxOffice|0", "JalsaLorTitleSearch|press|uxRequestTitleSearch",
                "JalsaLorTitleSearch|pick|uxOffice|2", "JalsaLorTitleSearch|note|uxProducts", "JalsaLorTitleSearch|press|uxRequestTitleSearch",
                "JalsaLorTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderNumber,RequestType,OrderStatus", "JalsaLorTitleSearch|close")
            ' The message's lines are joined with vbCrLf, and each field name after the first line
            ' starts with a space.
            Assert.Equal({"message: Please fill the below fields" & vbCrLf & " Office" & vbCrLf & " Transaction Type" & vbCrLf & " Business Segment" & vbCrLf & " Product" & vbCrLf & " Property Type",
                "uxProducts: Full Search", "message: Full Search successfully ordered.", "row: JAL-1 Full Search Ordered", "result: **SUCCESS**"}, noted)
            ' Traced: the stored offices are 101 and 102, and index 2, past the empty entry, gives
            ' "102" as a quoted string.
            Assert.Contains("""officeID"":""102""", run.Records("titlesearches").Single()("Request").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' For this state the transaction types list sets orderinfo and adds two copy types keyed P and
    ''' E. The test toggles the second copy-type control, which shows "Electronic", and expects key
    ''' E in the request.
    ''' </summary>
    <Fact>
    Public Sub JalrovioTitleSearchSendsTheCopyTypePicked()
        Using run As New GatewayRun("GW-14", "FL", "Pinellas", 7652)
            run.Put("gatewaypartners/jal.json", "{ ""Section"": ""Title"", ""ShortName"": ""JALROVIO"", ""States"": [""FL""] }")
            run.Put("partnerlists/firms.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Firms"", ""Items"": { ""FL"": { ""10"": ""Sample Title Firm"" } } }")
            run.Put("partnerlists/offices.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Offices"", ""Items"": { ""FL"": { ""offices"": { ""101"": ""Tampa"" }, ""underWriters"": { ""FNT"": ""Fidelity National"" } } } }")
            run.Put("partnerlists/types.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""TransactionBusSegments"", ""Items"": { ""FL"": { ""transactionType"": { ""1"": ""Sale w/Mortgage"" }, ""businessSegment"": { ""1"": ""Residential"" }, " &
                """orderinfo"": true, ""copyType"": { ""P"": { ""description"": ""Paper"" }, ""E"": { ""description"": ""Electronic"" } } } } }")
            run.Put("partnerlists/products.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""ProductPropTypes"", ""Items"": { ""FL"": { ""productTypes"": [ { ""productID"": ""501"", ""ProductDescr"": ""Full Search"", ""ProductIdCode"": ""FS"" } ], ""propTypes"": { ""SFR"": ""Single Family Residence"" } } } }")
            run.Credentials("JALROVIO")

            ' await waits until uxCopyType2 shows "Electronic" before it is toggled, so the toggle
            ' acts on the loaded control.
            Dim noted = run.Start(3, "GW-14", "MainForm|partner|JALROVIO", "JalsaLorTitleSearch|await|uxCopyType2|Electronic",
                "JalsaLorTitleSearch|toggle|uxCopyType2", "JalsaLorTitleSearch|press|uxRequestTitleSearch", "JalsaLorTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderNumber", "JalsaLorTitleSearch|close")
            Assert.Equal({"uxCopyType2: Electronic", "message: Full Search successfully ordered.", "row: JAL-1", "result: **SUCCESS**"}, noted)
            Assert.Contains("""copyTypeID"":""E""", run.Records("titlesearches").Single()("Request").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Two title partners are covered by two starts of the same file. The first must have its EULA
    ''' accepted before the other steps, and the second orders from its products list.
    ''' </summary>
    <Fact>
    Public Sub TitlePartnersOrderThroughCaticAfterItsEulaAndThroughSytatosService()
        Using run As New GatewayRun("GW-3", "FL", "Pinellas")
            run.Put("gatewaypartners/catic.json", "{ ""Section"": ""Title"", ""ShortName"": ""CATIC"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/sytato.json", "{ ""Section"": ""Title"", ""ShortName"": ""Sytato"", ""States"": [""FL""] }")
            ' The state's entry holds the town list along with the property, municipal and
            ' transaction types. With one town stored, the steps below pick index 0 and are
            ' refused, then pick index 1 and the order goes in. So the town list has an empty
            ' entry first.
            run.Put("partnerlists/catic.json", "{ ""Partner"": ""CATIC"", ""List"": ""States"", ""Items"": { ""FL"": { ""StateID"": 12, ""town"": [ { ""townKey"": ""T-1"", ""townName"": ""Clearwater"" } ], " &
                """propertyTypes"": [ { ""id"": 1, ""description"": ""Single Family"" } ], ""municipalTypes"": [ { ""id"": 1, ""description"": ""City"" } ], ""TransactionTypes"": [ { ""id"": 1, ""description"": ""Purchase"" } ] } } }")
            run.Put("partnerlists/caticrt.json", "{ ""Partner"": ""CATIC"", ""List"": ""RequestTypes"", ""Items"": [ { ""id"": 10, ""description"": ""Full Search"" } ] }")
            run.Put("partnerlists/sytato.json", "{ ""Partner"": ""Sytato"", ""List"": ""Products"", ""Items"": { ""FL"": [ { ""Name"": ""Searches"", ""Items"": [ { ""Id"": 501, ""Name"": ""Full Title Search"" } ] } ] } }")
            run.Credentials("CATIC")
            run.Credentials("Sytato")
            run.ZipCode("FL", "Pinellas", "103")

            Dim noted = run.Start(3, "GW-3", "MainForm|partners", "MainForm|partner|CATIC", "CATICTitleSearch|press|btnAcceptEULA",
                "CATICTitleSearch|pick|uxTown|0", "CATICTitleSearch|press|ucSubmitTitleSearch", "CATICTitleSearch|pick|uxTown|1", "CATICTitleSearch|press|ucSubmitTitleSearch",
                "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus", "CATICTitleSearch|close")
            ' The partners note is sorted by name, and the refusal and success messages come in
            ' the order of the two presses.
            Assert.Equal({"partners: CATIC, Sytato", "message: Please select the property town", "message: Title Search Submitted successfully", "row: 1 Ordered", "result: **SUCCESS**"}, noted)

            ' The note step shows the product group name, "Searches", from the products list. The
            ' uxExport press raises "No documents are checked..." yet the order is still placed,
            ' as the OrderPlaced row shows.
            noted = run.Start(3, "GW-3", "MainForm|partner|Sytato", "SytatoTitleSearch|note|RadDropDownList1", "SytatoTitleSearch|press|uxExport",
                "SytatoTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderStatus", "SytatoTitleSearch|close")
            Assert.Equal({"RadDropDownList1: Searches", "message: No documents are checked...", "row: OrderPlaced", "result: **SUCCESS**"}, noted)
            ' The order sent to the partner is stored apart from the title search record, and
            ' exactly one must exist, carrying the file number.
            Dim sent = run.Records("sytatoorders").Single()
            Assert.Equal("GW-3", sent("FileNumber").ToString())
            ' The title search records hold both partners' orders here, so Single needs the
            ' predicate on Partner. That order's OrderID must equal the OrderGuid of the order
            ' sent.
            Assert.Equal(sent("OrderGuid").ToString(), run.Records("titlesearches").Single(Function(o) o("Partner").ToString() = "Sytato")("OrderID").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The entries are put in one order but listed sorted by name, so the partner put second comes
    ''' first in the partners note.
    ''' </summary>
    <Fact>
    Public Sub TitleSearchFormOrdersWithOldRepublicsTradingPartnerAndBeaconsOrderIsInTheTitlePlantList()
        Using run As New GatewayRun("GW-12", "FL", "Pinellas", 5304)
            run.Put("gatewaypartners/or.json", "{ ""Section"": ""Title"", ""ShortName"": ""OldRepublicTitleSearch"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/beacon.json", "{ ""Section"": ""Title"", ""ShortName"": ""Beacon"", ""States"": [""FL""] }")
            ' The trading partners list maps code TP1 to a display name. The drop-down note must
            ' show the name, and the request must carry the code.
            run.Put("partnerlists/or.json", "{ ""Partner"": ""OldRepublicTitleSearch"", ""List"": ""TradingPartners"", ""Items"": { ""TP1"": ""Acme Abstract"" } }")
            run.Put("partnerlists/beacon.json", "{ ""Partner"": ""Beacon"", ""List"": ""OrderTypes"", ""Items"": { ""1"": ""Real Search"" } }")
            run.Credentials("OldRepublicTitleSearch")
            run.Credentials("Beacon")

            ' Old Republic signs in with the stored credentials (its token), lists its trading partners and takes the one picked.
            Dim noted = run.Start(3, "GW-12", "MainForm|partners", "MainForm|partner|OldRepublicTitleSearch", "TitleSearchForm|note|uxOrderTypesDropDown",
                "TitleSearchForm|press|uxGetTitleSearchButton", "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus", "TitleSearchForm|close")
            Assert.Equal({"partners: Beacon, OldRepublicTitleSearch", "uxOrderTypesDropDown: Acme Abstract", "row: 1 Ordered", "result: **SUCCESS**"}, noted)
            Assert.Contains("""tradingpartner"":""TP1""", run.Records("titlesearches").Single()("Request").ToString())

            ' Beacon's order comes back in the title plant's order list the form shows after it.
            noted = run.Start(3, "GW-12", "MainForm|partner|Beacon", "TitleSearchForm|note|uxOrderTypesDropDown", "TitleSearchForm|press|uxGetTitleSearchButton",
                "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus", "TitleSearchForm|close")
            ' The first start's order makes this press warn that a title search is already ordered
            ' for the file. The one listed row then has OrderID 2.
            Assert.Equal({"uxOrderTypesDropDown: Real Search", "message: There is already a title search ordered with this or another underwriter. Do you want To order another?",
                "row: 2 Ordered", "result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' Two title partners again. The first refuses a press with no document ticked, and the second
    ''' adds a note to its order through a dialog opened from a grid cell.
    ''' </summary>
    <Fact>
    Public Sub RedVisionOrdersOnlyWithADocumentAndOldRepublicsNoteComesBackInTheOrdersNotes()
        Using run As New GatewayRun("GW-20", "FL", "Pinellas", 5455)
            run.Put("gatewaypartners/rv.json", "{ ""Section"": ""Title"", ""ShortName"": ""RedVisionTitleSearch"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/or.json", "{ ""Section"": ""Title"", ""ShortName"": ""OldRepublicTitleSearch"", ""States"": [""FL""] }")
            run.Put("partnerlists/rv.json", "{ ""Partner"": ""RedVisionTitleSearch"", ""List"": ""OrderTypes"", ""Items"": { ""Full Search"": ""FS"" } }")
            run.Put("partnerlists/or.json", "{ ""Partner"": ""OldRepublicTitleSearch"", ""List"": ""TradingPartners"", ""Items"": { ""TP1"": ""Acme Abstract"" } }")
            run.Credentials("RedVisionTitleSearch")
            run.Credentials("OldRepublicTitleSearch")
            ' One PDF is written into the file's folder under DATA/ARCHIVE DOCUMENTS, named by the
            ' file number, so the attach grid has a row 0 to tick.
            Directory.CreateDirectory(run.Company & "DATA/ARCHIVE DOCUMENTS/GW-20")
            File.WriteAllText(run.Company & "DATA/ARCHIVE DOCUMENTS/GW-20/Contract.pdf", "%PDF-1.4")

            ' RedVision refuses an order without a document; with the file's saved document ticked it is sent (through the upload dialog).
            Dim noted = run.Start(3, "GW-20", "MainForm|partner|RedVisionTitleSearch", "TitleSearchForm|press|uxGetTitleSearchButton",
                "TitleSearchForm|tick|uxAttachDocumentsGridView|0|Selected", "TitleSearchForm|press|uxGetTitleSearchButton",
                "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus", "TitleSearchForm|close")
            ' First and Contains are used instead of an exact list, so only the leading refusal
            ' and the order row are pinned. Any notes in between are not checked.
            Assert.Equal("message: No documents have been selected.", noted.First())
            Assert.Contains("row: 1 Ordered", noted)
            ' Only the opening of documentIDList is matched, so the request must carry a document
            ' list, but its ids are not fixed.
            Assert.Contains("""documentIDList"":[", run.Records("titlesearches").Single()("Request").ToString())

            ' A note sent on Old Republic's order is in the order's notes history after.
            noted = run.Start(3, "GW-20", "MainForm|partner|OldRepublicTitleSearch", "TitleSearchForm|press|uxGetTitleSearchButton",
                "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID", "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|NotesDocs",
                "OldRepublicAddNotesDocs|set|uxNotes|Survey to follow", "OldRepublicAddNotesDocs|press|uxSubmit",
                "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|NotesHistory", "NotesHistory|rows|uxNotesGridView|1|note,publishedBy", "NotesHistory|close", "TitleSearchForm|close")
            ' The cell steps open dialogs from row 0 of the orders grid. The notes history must
            ' list the note just submitted together with the user who published it, and the
            ' warning comes from the first partner's order.
            Assert.Equal({"message: There is already a title search ordered with this or another underwriter. Do you want To order another?",
                "row: 2", "row: Survey to follow ann@example.com", "result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' This runs the same note flow as above, with a urls step that checks the addresses the notes
    ''' dialog called for the text password=.
    ''' </summary>
    <Fact>
    Public Sub OldRepublicsOrderNoteAndNotesHistorySendTheStoredPasswordInNoAddress()
        Using run As New GatewayRun("GW-42", "FL", "Pinellas", 5732)
            run.Put("gatewaypartners/or.json", "{ ""Section"": ""Title"", ""ShortName"": ""OldRepublicTitleSearch"", ""States"": [""FL""] }")
            run.Put("partnerlists/or.json", "{ ""Partner"": ""OldRepublicTitleSearch"", ""List"": ""TradingPartners"", ""Items"": { ""TP1"": ""Acme Abstract"" } }")
            run.Credentials("OldRepublicTitleSearch")

            ' Its sign-in, trading partners, order, a note and the notes history, with the user and password in no URL.
            Dim noted = run.Start(3, "GW-42", "MainForm|partner|OldRepublicTitleSearch", "TitleSearchForm|press|uxGetTitleSearchButton",
                "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID", "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|NotesDocs",
                "OldRepublicAddNotesDocs|set|uxNotes|Survey to follow", "OldRepublicAddNotesDocs|press|uxSubmit",
                "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|NotesHistory", "NotesHistory|rows|uxNotesGridView|1|note,publishedBy",
                "NotesHistory|urls|password=", "NotesHistory|close", "TitleSearchForm|close")
            ' The urls step must add no entry: any note from it would break this exact list, so
            ' the stored password has to travel outside every address of the flow.
            Assert.Equal({"row: 1", "row: Survey to follow ann@example.com", "result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' FIPS code 12103 ties the two partners together. The first keys its Counties list by it, the
    ''' second lists it for the county, and ZipCode is given it as its fourth argument.
    ''' </summary>
    <Fact>
    Public Sub ERecordingMakesASimplifilePackageForTheCountysFipsAndCscFindsTheCounty()
        Using run As New GatewayRun("GW-4", "FL", "Pinellas")
            run.Put("gatewaypartners/sf.json", "{ ""Section"": ""eRecording"", ""ShortName"": ""Simplifile"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/csc.json", "{ ""Section"": ""eRecording"", ""ShortName"": ""CSC"", ""States"": [""FL""] }")
            run.Put("partnerlists/sf.json", "{ ""Partner"": ""Simplifile"", ""List"": ""Counties"", ""Items"": { ""12103"": [ ""Deed"", ""Mortgage"" ] } }")
            run.Put("partnerlists/csc.json", "{ ""Partner"": ""CSC"", ""List"": ""Counties"", ""Items"": { ""FL"": [ { ""County"": ""Pinellas"", ""FipsCode"": ""12103"" } ] } }")
            run.Credentials("Simplifile", "https://simplifile.example/api/~ORG1")
            run.Credentials("CSC")
            run.ZipCode("FL", "Pinellas", "103", "12103")

            ' The await steps wait on the status label's text: first "No Packages Found" for a
            ' file with no package, then "Draft" after the add press creates one.
            Dim noted = run.Start(4, "GW-4", "MainForm|partners", "MainForm|partner|Simplifile", "SimplifileForm|await|uxStatusLabel|No Packages Found",
                "SimplifileForm|press|uxAddPackage", "SimplifileForm|await|uxStatusLabel|Draft", "SimplifileForm|note|uxSidsDropDown", "SimplifileForm|close")
            Assert.Equal({"partners: CSC, Simplifile", "uxStatusLabel: No Packages Found", "uxStatusLabel: Draft", "uxSidsDropDown: A - SFP1", "result: **SUCCESS**"}, noted)
            Dim package = run.Records("simplifilepackages").Single()
            ' The one package must be named by the file number and have the county's FIPS code as
            ' recipient_id.
            Assert.Equal({"GW-4", "12103"}, {package("name").ToString(), package("recipient_id").ToString()})

            ' CSC's form opens on the county's FIPS code once CSC says it records there.
            noted = run.Start(4, "GW-4", "MainForm|partner|CSC", "eRecordingForm|close")
            ' The second partner's form only has to open and close. A lone result note means no
            ' message was raised while it opened on the county.
            Assert.Equal({"result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' Csc drives the viewer's button directly instead of going through the partners list, and its
    ''' notes end with an empty result.
    ''' </summary>
    <Fact>
    Public Sub CscButtonOfTheViewerAsksForTheCredentialsAgainWhenTheyAreWrongOrCscDoesNotRecordInTheCounty()
        Using run As New GatewayRun("GW-31", "FL", "Pinellas", 5700)
            ' No county list is stored for this partner, so each county check ends in "Invalid
            ' County Found."
            run.Credentials("CSC")
            ' The first check fails (CSC records in no county here): the credentials dialog opens once and the check runs again.
            Dim noted = run.Csc("GW-31", "SetCollaborationCredentials|press|uxSaveCredentialsButton")
            ' Two identical messages: the first check fails, the credentials dialog opens, and its
            ' save press runs the check again, which fails the same way.
            Assert.Equal({"message: Invalid County Found.", "message: Invalid County Found.", "result: "}, noted)

            ' Stored credentials that are not CSC's account are invalid: the dialog takes the right password.
            run.Put("partneraccounts/csc.json", "{ ""Partner"": ""CSC"", ""UserName"": ""ann-CSC"", ""Password"": ""right"" }")
            noted = run.Csc("GW-31", "SetCollaborationCredentials|set|uxPasswordTextBox|right", "SetCollaborationCredentials|press|uxSaveCredentialsButton")
            Assert.Equal({"message: CSC Credentials are Invalid.", "message: Invalid County Found.", "result: "}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' One court is stored for the state. The first start files an order with that court's GUID,
    ''' and a later start for the same file opens the order instead of the courts.
    ''' </summary>
    <Fact>
    Public Sub RequireTakesThePayoffFileOnceForACourtAndShowsItsOrderOnTheCurativeVisit()
        Using run As New GatewayRun("GW-5", "FL", "Pinellas")
            run.Put("gatewaypartners/pt.json", "{ ""Section"": ""PaymentTracking"", ""ShortName"": ""reQuire"", ""States"": [""FL""] }")
            run.Put("gatewaypartners/tc.json", "{ ""Section"": ""TitleCurative"", ""ShortName"": ""reQuire"", ""States"": [""FL""] }")
            run.Put("partnerlists/courts.json", "{ ""Partner"": ""reQuire"", ""List"": ""Courts"", ""Items"": { ""FL"": [ { ""CourtGUID"": ""6f1c2b9e-0000-4000-8000-000000000001"", ""CourtID"": 7, ""CourtName"": ""Pinellas Clerk"" } ] } }")
            run.Credentials("reQuire")

            ' Two gateway entries name the same partner under two sections, yet the partners note
            ' lists it once.
            Dim noted = run.Start(31, "GW-5", "MainForm|partners", "MainForm|partner|reQuire", "RequireForm|note|uxGuidGrid", "RequireForm|press|uxSelect")
            Assert.Equal({"partners: reQuire", "uxGuidGrid: Pinellas Clerk", "message: Order successfully saved to reQuire.", "result: **SUCCESS**"}, noted)
            Dim order = run.Records("requireorders").Single()
            ' The order must carry the file number, the picked court's GUID and the section
            ' PaymentTracking.
            Assert.Equal({"GW-5", "6f1c2b9e-0000-4000-8000-000000000001", "PaymentTracking"}, {order("fileNumber").ToString(), order("courtGuid").ToString(), order("section").ToString()})

            ' The file is no longer new to reQuire: its order is shown instead of the courts.
            noted = run.Start(32, "GW-5", "MainForm|partner|reQuire", "RequireOrderForm|close")
            Assert.Equal({"result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' Two starts of one file check the addresses for password= at both stages: while the courts
    ''' are listed before the order, and on the order form after it.
    ''' </summary>
    <Fact>
    Public Sub RequireSendsTheStoredPasswordInNoAddress()
        Using run As New GatewayRun("GW-41", "FL", "Pinellas", 5731)
            run.Put("gatewaypartners/pt.json", "{ ""Section"": ""PaymentTracking"", ""ShortName"": ""reQuire"", ""States"": [""FL""] }")
            run.Put("partnerlists/courts.json", "{ ""Partner"": ""reQuire"", ""List"": ""Courts"", ""Items"": { ""FL"": [ { ""CourtGUID"": ""6f1c2b9e-0000-4000-8000-000000000001"", ""CourtID"": 7, ""CourtName"": ""Pinellas Clerk"" } ] } }")
            run.Credentials("reQuire")

            ' The courts are listed for the new file, and its status after the order, with the user and password in no URL.
            Dim noted = run.Start(31, "GW-41", "MainForm|partner|reQuire", "RequireForm|note|uxGuidGrid", "RequireForm|urls|password=", "RequireForm|press|uxSelect")
            ' The second start's notes are appended to the first's, so one exact assertion covers
            ' both. The two success results and the absence of any urls entry show that neither
            ' stage put the password in an address.
            noted = noted.Concat(run.Start(31, "GW-41", "MainForm|partner|reQuire", "RequireOrderForm|urls|password=", "RequireOrderForm|close")).ToArray()
            Assert.Equal({"uxGuidGrid: Pinellas Clerk", "message: Order successfully saved to reQuire.", "result: **SUCCESS**", "result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' No gateway entries are stored, yet the partners note lists two names, so this start's
    ''' partner list does not come from the store.
    ''' </summary>
    <Fact>
    Public Sub PatriotSearchOfTheFilesPartiesIsFiledAndListedForJalrovio()
        Using run As New GatewayRun("GW-6", "FL", "Pinellas")
            run.Put("partnerlists/offices.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Offices"", ""Items"": { ""FL"": { ""offices"": { ""OF1"": ""Tampa"" }, ""underWriters"": { ""FNT"": ""Fidelity National"" } } } }")
            run.Credentials("JALROVIO")

            ' rows|uxParties|2|Type expects two party rows, typed Buyer 1 and Seller 1. Those same
            ' two are then sent in includeParties.
            Dim noted = run.Start(40, "GW-6", "MainForm|partners", "MainForm|partner|JALROVIO", "RennoMexPatriotSearch|rows|uxParties|2|Type",
                "RennoMexPatriotSearch|press|btnGetSearch", "RennoMexPatriotSearch|rows|uxOrdersGridView|1|OrderedBy", "RennoMexPatriotSearch|close")
            Assert.Equal({"partners: Fidelity, JALROVIO", "row: Buyer 1", "row: Seller 1", "row: ann@example.com", "result: **SUCCESS**"}, noted)
            Dim search = run.Records("patriotsearches").Single()
            Assert.Equal("JALROVIO", search("Partner").ToString())
            Assert.Contains("""includeParties"":[""Buyer 1"",""Seller 1""]", search("Request").ToString())
            ' The office list shows its first office (the back end names none for a new file), and the search carries it.
            Assert.Contains("""officeID"":""OF1""", search("Request").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The carrier page only opens and closes; the sync record it leaves is what is checked.
    ''' </summary>
    <Fact>
    Public Sub ShippingLabelsSyncTheFileForTheCarrierPageWithTheSignedInUser()
        Using run As New GatewayRun("GW-7", "FL", "Pinellas")
            Dim noted = run.Start(42, "GW-7", "MainForm|partners", "MainForm|partner|UPS", "CaltetoAir|close")
            Assert.Equal({"partners: FedEx, UPS", "result: **SUCCESS**"}, noted)
            Dim synced = run.Records("quatanorfiles").Single()
            Assert.Equal({"GW-7", "ann@example.com"}, {synced("fileNumber").ToString(), synced("UserName").ToString()})
            ' The token's value is not fixed, so only its length, 32, is checked.
            Assert.Equal(32, synced("Token").ToString().Length)
        End Using
    End Sub

    ''' <summary>
    ''' A file and a jacket with this partner as underwriter are stored, and LenderPolicy adds a
    ''' policy with its premium. Listing, ticking row 0 and submitting remits the file, and a second
    ''' listing then finds no files.
    ''' </summary>
    <Fact>
    Public Sub RemittanceListsTheJacketedFileRemitsItWithItsPremiumAndThenNoLongerListsIt()
        Using run As New GatewayRun("GW-8", "FL", "Pinellas")
            ' The file as the sync stored it, and the jacket ordered through JALROVIO.
            run.Put("files/1.json", "{ ""CCMaster"": { ""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""GW-8"" }, ""Property"": [ { ""PROPSTREET"": ""12 Main St"" } ] }")
            run.Put("cpljackets/1.json", $"{{ ""Id"": 1, ""CPLorJacket"": ""Jacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""JALROVIO"", ""CreatedDateTIme"": ""{Date.Now:s}"" }}")
            run.LenderPolicy("GW-8", 850D)

            Dim steps = {"MainForm|partners", "MainForm|partner|JALROVIO", "JALROVIORemittanceList|press|btnList", "JALROVIORemittanceList|tick|uxFilesList|0|Select",
                "JALROVIORemittanceList|press|btnSubmit", "JALROVIORemittanceList|rows|rgMessage|1|FileNo,Message,orderNumber", "JALROVIORemittanceList|press|btnList", "JALROVIORemittanceList|close"}
            ' The file number is empty, so the remittance list is not tied to one file.
            Dim noted = run.Start(38, "", steps)
            ' The message row joins the file number, the message and the order number returned.
            ' "No files found" comes from the second btnList press.
            Assert.Equal({"partners: JALROVIO, WestcorTitleSearch", "row: GW-8 Remitted JALR-1", "message: No files found", "result: **SUCCESS**"}, noted)
            ' The premium is stored as 850D and read back from the record as the text "850".
            Assert.Equal("850", run.Records("remittances").Single()("Premium").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' A policy whose issue time falls in the first hour of the day must be listed with its hour as
    ''' 00, and ISSUETIME 3015 must show as 00:30:15 after the date.
    ''' </summary>
    <Fact>
    Public Sub RemittanceListShowsAPolicyIssuedJustAfterMidnightAtItsTime()
        Using run As New GatewayRun("GW-9", "FL", "Pinellas")
            run.Put("files/1.json", "{ ""CCMaster"": { ""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""GW-9"" }, ""Property"": [ { ""PROPSTREET"": ""12 Main St"" } ] }")
            run.Put("cpljackets/1.json", $"{{ ""Id"": 1, ""CPLorJacket"": ""Jacket"", ""CCMasterID"": 1, ""ClientID"": 1, ""UnderWriter"": ""JALROVIO"", ""CreatedDateTIme"": ""{Date.Now:s}"" }}")
            ' ISSUETIME 3015 is 00:30:15.
            run.LenderPolicy("GW-9", 850D, New Date(2026, 3, 2), 3015)

            Dim noted = run.Start(38, "", "MainForm|partners", "MainForm|partner|JALROVIO", "JALROVIORemittanceList|press|btnList",
                "JALROVIORemittanceList|rows|uxFilesList|1|FileNo,PolicyDate", "JALROVIORemittanceList|close")
            Assert.Equal({"partners: JALROVIO, WestcorTitleSearch", "row: GW-9 03/02/2026 00:30:15", "result: **SUCCESS**"}, noted)
        End Using
    End Sub

    ''' <summary>
    ''' The checks workup file holds JSON checks and proceeds. It sits under DATA/CHECK WORKUP and
    ''' is named by the file number with a .DAT suffix. The form lists its checks as disbursements
    ''' and sends both checks and proceeds.
    ''' </summary>
    <Fact>
    Public Sub SafeEscrowSendsTheChecksWorkupOnceTheUnderwriterIsPickedAndShowsTheTransaction()
        Using run As New GatewayRun("SE-1", "FL", "Pinellas", 5460)
            run.Put("partnerlists/branches.json", "{ ""Partner"": ""SafeEscrow"", ""List"": ""Branches"", ""Items"": [ { ""Branch"": ""Tampa"", ""UnderwritersList"": [""Old Republic"", ""Fidelity""] } ] }")
            run.Credentials("SafeEscrow", "59-1234567")
            Directory.CreateDirectory(run.Company & "DATA/CHECK WORKUP")
            File.WriteAllText(run.Company & "DATA/CHECK WORKUP/SE-1.DAT", "{ ""Checks"": [ { ""ChargeCode"": ""805"", ""ChargeSubCodes"": """", ""ChargeDescription"": ""Payoff"", ""ChxsPayee"": ""First Bank"", " &
                """chksAddress1"": ""1 Bank St"", ""chksAddress2"": ""Tampa, FL 33601"", ""chxsAmounts"": ""1200.00"", ""chxsPrintOptions"": """" } ], ""proceeds"": [ { ""pcdsIncomeCodes"": 101, ""pcdsIncomeDescriptions"": ""Buyer funds"", ""pcdsPayors"": ""Ann Buyer"", ""pcdsAmounts"": 1500.00 } ] }")

            ' The first submit, made before any underwriter is picked, is refused. pick
            ' uxUnderwriter|2 selects the branch's second underwriter, so index 0 is an empty
            ' entry.
            Dim noted = run.Start(34, "SE-1", "SafeEscrow|rows|uxDisbursements|1|Payee,Amount", "SafeEscrow|press|btnSubmit", "SafeEscrow|pick|uxUnderwriter|2", "SafeEscrow|press|btnSubmit",
                "SafeEscrow|rows|uxSafeEscrowOrders|1|TransactionStatus", "SafeEscrow|close")
            Assert.Equal({"row: First Bank 1200.00", "message: Please Select Underwriter", "message: Order Submitted Successfully", "row: Submitted", "result: **SUCCESS**"}, noted)
            Dim sent = run.Records("safeescrowtransactions").Single()
            ' Items takes its payee from the check, and Receipts takes its payee from the proceeds
            ' entry's payor.
            Assert.Equal({"Tampa", "Fidelity", "First Bank", "Ann Buyer"}, {sent("Branch").ToString(), sent("Underwriter").ToString(), sent("Items")(0)("Payee").ToString(), sent("Receipts")(0)("Payee").ToString()})
            ' The second argument to Credentials must reach the XML request as AgencyEIN.
            Assert.Contains("<AgencyEIN>59-1234567</AgencyEIN>", sent("Request").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Two back titles are stored for the state. Typing a last name that matches no owner gives the
    ''' not-found message, while the seller's last name lists only the back title whose owners hold
    ''' it.
    ''' </summary>
    <Fact>
    Public Sub JalrovioBackTitleSearchFindsThePriorPolicyOfTheOwnerAndSavesItWithTheFile()
        Using run As New GatewayRun("BT-1", "FL", "Pinellas", 5461)
            run.Put("gatewaypartners/jal.json", "{ ""Section"": ""Title"", ""ShortName"": ""JALROVIO"", ""States"": [""FL""] }")
            run.Put("partnerlists/firms.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Firms"", ""Items"": { ""FL"": { ""10"": ""Sample Title Firm"" } } }")
            run.Put("partnerlists/offices.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""Offices"", ""Items"": { ""FL"": { ""offices"": { ""101"": ""Tampa"" }, ""underWriters"": { ""FNT"": ""Fidelity National"" } } } }")
            run.Put("partnerlists/bt.json", "{ ""Partner"": ""JALROVIO"", ""List"": ""BackTitles"", ""Items"": { ""FL"": [ { ""ID"": ""BT-7"", ""Owners"": ""Sam Seller"", ""Address"": ""12 Main St Clearwater 33755"" }, { ""ID"": ""BT-8"", ""Owners"": ""Other Owner"", ""Address"": ""9 Bay Dr"" } ] } }")
            run.Credentials("JALROVIO")

            ' The search carries the file's address; the owner's last name narrows it to the one prior policy.
            Dim noted = run.Start(3, "BT-1", "MainForm|partner|JALROVIO", "JalsaLorTitleSearch|await|uxFirm|Sample Title Firm", "JalsaLorTitleSearch|page|uxTabs|uxTabBackTitle", "JalsaLorTitleSearch|note|txtStreetName",
                "JalsaLorTitleSearch|set|txtLastName|Nobody", "JalsaLorTitleSearch|press|uxSubmitBackTItle", "JalsaLorTitleSearch|set|txtLastName|Seller", "JalsaLorTitleSearch|press|uxSubmitBackTItle",
                "JalsaLorBackTitle|rows|uxBackTitle|1|Owners,Address", "JalsaLorBackTitle|cell|uxBackTitle|0|SAVE", "JalsaLorBackTitle|close", "JalsaLorTitleSearch|close")
            Assert.Equal({"uxFirm: Sample Title Firm", "txtStreetName: Main St", "message: No back titles were found.", "row: Sam Seller 12 Main St Clearwater 33755", "message: Back Title saved successfully", "result: **SUCCESS**"}, noted)
            ' Saving row 0 writes a PDF named "Back Title" plus that back title's ID into the
            ' file's archive folder.
            Assert.True(File.Exists(run.Company & "DATA/ARCHIVE DOCUMENTS/BT-1/Back Title BT-7.pdf"))
        End Using
    End Sub

    ''' <summary>
    ''' This client record turns the informant feature on. The only expectation is success with no
    ''' message, so the overlapping reload must raise nothing.
    ''' </summary>
    <Fact>
    Public Sub InformantTakesDocumentsPickedAgainWhileTheSavedListIsStillLoading()
        Using run As New GatewayRun("IN-1", "FL", "Pinellas", 5874)
            run.Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL"", ""Features"": { ""isInformant"": 1 } }")
            ' Documents are picked twice in a row: the second pick comes while the list reload of the first is still running.
            Dim noted = run.Start(14, "IN-1", "Informant|fileok|OpenFileDialog1|2", "Informant|close")
            Assert.Equal({"result: **SUCCESS**"}, noted)
        End Using
    End Sub

    <Fact>
    Public Sub InformantKeepsAGroupsFileAccessShownWhenTheServiceFailsToRemoveIt()
        Using run As New GatewayRun("IN-2", "FL", "Pinellas", 6916)
            run.Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL"", ""Features"": { ""isInformant"": 1 } }")
            ' The buyer is sponsored, so the buyers' file access can be switched.
            run.Put("users/ann.buyer.json", "{ ""Email"": ""ann.buyer@example.com"", ""SponsoredBy"": 1, ""Role"": ""Buyer"" }")
            ' The buyer's party record gets the stored user's email through the DBF layer. The
            ' write sits between InitializeCodebase and FinishCodebase, before the start, so the
            ' form sees that buyer as the sponsored user.
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(run.DataPath)
            Dim parties As New welteTix.BsInfoDAL(run.DataPath, engine)
            Dim buyer = parties.GetRecord("IN-2", "B", 1)
            buyer.BSEMAIL1 = "ann.buyer@example.com"
            parties.UpdateRecord(buyer, "IN-2")
            engine.FinishCodebase()
            ' Access is granted, then the back end stops before the user takes it away again.
            Dim noted = run.Start(14, "IN-2", "Informant|toggle|uxAllowFileAccessBuyers", "Informant|stop", "Informant|untoggle|uxAllowFileAccessBuyers",
                "Informant|state|uxAllowFileAccessBuyers", "Informant|close")
            ' The failed removal must raise the message and leave the switch On. The access record
            ' in the store still names Buyer, since the removal never reached it.
            Assert.Equal({"message: Unable to update file access. Please try again.", "uxAllowFileAccessBuyers: On", "result: **SUCCESS**"}, noted)
            Assert.Equal("Buyer", run.Records("informantfileviewers").Single()("ViewableBy").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The first press, made before any zip is set, is refused. Once the zip is set, city and state
    ''' are found in the zip list and shown as "Clearwater,FL" with no space.
    ''' </summary>
    <Fact>
    Public Sub NotaryLoopAsksForTheZipThenPlacesTheSigningWithTheNotaryAndListsIt()
        Using run As New GatewayRun("NL-1", "FL", "Pinellas", 5462)
            run.Put("partnerlists/notaries.json", "{ ""Partner"": ""NotaryLoop"", ""List"": ""Notaries"", ""Items"": [ { ""na_id"": 41, ""agency_name"": ""Bay Notaries"" } ] }")
            run.Put("partnerlists/zips.json", "{ ""Partner"": ""NotaryLoop"", ""List"": ""ZipCodes"", ""Items"": { ""33755"": [ { ""ZIP"": ""33755"", ""CITY"": ""Clearwater"", ""STATE"": ""FL"", ""COUNTY"": ""Pinellas"" } ] } }")
            run.Credentials("NotaryLoop")

            Dim noted = run.Start(28, "NL-1", "NotaryLoop|note|uxNotaries", "NotaryLoop|press|uxRequestSigningOrder", "NotaryLoop|set|uxSigningZip|33755", "NotaryLoop|set|uxSigningAddress|12 Main St",
                "NotaryLoop|note|uxSigningCityState", "NotaryLoop|press|uxRequestSigningOrder", "NotaryLoop|rows|uxOrderHistoryGridView|1|NLOrderID,OrderStatus", "NotaryLoop|close")
            Assert.Equal({"uxNotaries: Bay Notaries", "message: Please enter valid ZipCode", "uxSigningCityState: Clearwater,FL", "message: Order Placed succesfully", "row: NL-1 Ordered", "result: **SUCCESS**"}, noted)
            ' The request must carry agency_id as the string "41", though the notaries list holds
            ' na_id as a number. It is followed by address data built from the typed street and
            ' the zip lookup.
            Assert.Contains("""agency_id"":""41"",""signing_address_data"":{""address"":""12 Main St"",""city"":""Clearwater"",""state"":""FL"",""zip"":""33755""}", run.Records("notaryloop").Single()("history")(0)("requestContent").ToString())
        End Using
    End Sub

End Class
