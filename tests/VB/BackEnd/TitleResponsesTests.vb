' Each test plays a title or order partner's response into a file and checks what accepting it
' writes. Order and Response put the partner, its credentials, an order and the partner's reply
' into the GatewayRun's store; Synced first sends the file to the back end where the partner's
' form needs it. run.Start (ccData code 3) or run.OrderExpress then walks the screens through step
' strings, and noted collects what those steps report. Tables afterwards opens the company's DBF
' tables to read what the accept wrote. Most tests also check that the stored response is no
' longer Active.
Imports CALMENO.DAL.DBF

''' <summary>
''' The accept-differences forms as their title searches open them: ccData.StartProgram(3) as 009 starts
''' it (GatewayRun), the partner's form lists the file's order, its Refresh turns the partner's response
''' (put in the back end's store by hand, keyed by the order) into the differences form, whose buttons
''' are used as their names say; what the accept wrote is read back from the company's tables.
''' </summary>
<Collection("Forms")>
Public Class TitleResponsesTests

    ''' <summary>A title partner of the state, its credentials, and an order of the file filed as the partner's form files it.</summary>
    Private Shared Sub Order(run As GatewayRun, partner As String, orderPartner As String, orderId As String, status As String, Optional apiKey As String = "")
        ' The gatewaypartners record is named by partner, the ShortName that the
        ' "MainForm|partner|..." step picks. The order record names orderPartner instead.
        ' Westcor's test uses this split: it registers WestcorTitleSearch while its order says
        ' Westcor.
        run.Put($"gatewaypartners/{partner}.json", $"{{ ""Section"": ""Title"", ""ShortName"": ""{partner}"", ""States"": [""FL""] }}")
        ' apiKey defaults to empty. Westcor's test passes an e-mail address and a number joined by
        ' a comma.
        run.Credentials(partner, apiKey)
        ' The order is always written to titlesearches/1.json with id 1 and CCMasterID 1, so a
        ' second call would replace it. The two-order test writes titlesearches/2.json itself.
        run.Put("titlesearches/1.json", $"{{ ""id"": 1, ""ClientID"": 1, ""CCMasterID"": 1, ""Partner"": ""{orderPartner}"", ""OrderID"": ""{orderId}"", ""OrderStatus"": ""{status}"", ""RequestType"": ""Title Search"", ""CreateDatetime"": ""2024-05-01T09:00:00"" }}")
    End Sub

    Private Shared Sub Response(run As GatewayRun, partner As String, orderId As String, reply As String)
        ' A JObject holds the reply, so JSON or XML text is stored escaped as a string value. The
        ' record is keyed by Partner and OrderId, and it is always 1.json.
        run.Put("titlepartnerresponses/1.json", New Newtonsoft.Json.Linq.JObject From {{"Partner", partner}, {"OrderId", orderId}, {"TitleAgentXML", reply}}.ToString())
    End Sub

    ''' <summary>
    ''' Tables opens a DBF engine on the run's data path, hands it to read and returns read's
    ''' result.
    ''' </summary>
    Private Shared Function Tables(Of T)(run As GatewayRun, read As Func(Of DbRoutines, T)) As T
        Dim engine As New DbRoutines
        engine.InitializeCodebase(run.DataPath)
        Try
            Return read(engine)
        Finally
            ' FinishCodebase runs in Finally, so the tables are released even when read throws.
            engine.FinishCodebase()
        End Try
    End Function

    ''' <summary>
    ''' VendorOrderNumber 7 matches the order id "7" the test files. The reply carries one
    ''' commitment number, one vesting and one requirement.
    ''' </summary>
    Private Const InvestorsReply As String = "{""SearchResponse"": {""Order"": {""VendorOrderNumber"": ""7"", " &
        """Commitments"": {""CommitmentNumber"": ""C-500"", ""CommitmentTitleVesting"": ""Ann Seller"", " &
        """CommitmentRequirements"": {""CommitmentRequirement"": [{""Text"": ""Pay the 2023 taxes.""}]}}}}}"

    <Fact>
    Public Sub SearchConnectsRefreshOpensInvestorsDifferencesWhoseAcceptWritesTheTickedRowsAndRequirements()
        Using run As New GatewayRun("TR-1", "FL", "Pinellas", 5340)
            ' The order is filed under SearchConnect, but the response is stored under Investors.
            ' That response is still what Refresh finds for order 7, which opens the Investors
            ' differences form.
            Order(run, "SearchConnect", "SearchConnect", "7", "Ordered")
            Response(run, "Investors", "7", InvestorsReply)
            run.ZipCode("FL", "Pinellas", "103")
            ' Pressing uxUnselectAll then reading ticks gives "00". Pressing uxSelectAll gives
            ' "11". Unticking row 1, the vesting, leaves only the commitment number ticked for the
            ' accept.
            Dim noted = run.Start(3, "TR-1", "MainForm|partner|SearchConnect", "TalveRiaSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "TalveRiaSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "InvestorTitleDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "InvestorTitleDifferences|press|uxUnselectAll",
                "InvestorTitleDifferences|ticks|uxLienSearchDocumentsGridView", "InvestorTitleDifferences|press|uxSelectAll", "InvestorTitleDifferences|ticks|uxLienSearchDocumentsGridView",
                "InvestorTitleDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "InvestorTitleDifferences|press|uxAcceptChanges",
                "TalveRiaSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID", "TalveRiaSearch|close")
            ' Two difference rows are shown, so each ticks entry has two digits, one per row, with
            ' 1 for ticked.
            Assert.Equal({"row: 7 Ordered", "row: CommitmentNumber C-500", "row: TitleVesting Ann Seller", "ticks: 00", "ticks: 11", "row: 7", "result: **SUCCESS**"}, noted)
            ' The unticked vesting stays; the commitment number and the requirements (CAR, on the company's property) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-1").TITLEVEST, New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-1")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-1").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.PROPID = New welteTix.PropertyDAL(run.DataPath, db).GetRecord("TR-1", 1).PROPIDENT}:{p.TEXT.Contains("Pay the 2023 taxes.")}"))})
            ' The vesting reads "" because its row was unticked. C-500 is written, and the one CAR
            ' parcel is tied to the property and carries the requirement.
            Assert.Equal({"", "C-500", "CAR:True:True"}, written)
            ' After the accept, the response record is set inactive.
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    ''' <summary>The file as the back end holds it once synced: 009's sync (ccData code 0) of the file, made by the first call, sent by the second.</summary>
    Private Shared Sub Synced(run As GatewayRun, fileNo As String)
        run.Start(0, fileNo)
        run.Start(0, fileNo)
    End Sub

    ''' <summary>
    ''' This one reply holds a vesting, a loan amount, a street with one CAR parcel, and commitment
    ''' C-9. Other tests vary it: the two-order test swaps C-9 for C-2, and the cloud-document test
    ''' inserts a DOCUMENT element before &lt;/CC_File&gt;.
    ''' </summary>
    Private Const ClosersReply As String = "<CC_Export><CC_File><CCMASTER><TITLEVEST>Ann Seller</TITLEVEST><LOANAMOUNT>150000</LOANAMOUNT></CCMASTER>" &
        "<PROPERTY><PROPSTREET>2 Oak Ave</PROPSTREET><PARCEL><TYPECODE>CAR</TYPECODE><TEXT>Pay the 2023 taxes.</TEXT></PARCEL></PROPERTY>" &
        "<TICOMMITS><COMMITNO>C-9</COMMITNO></TICOMMITS></CC_File></CC_Export>"

    <Fact>
    Public Sub CaticsRefreshOpensClosersDifferencesWhoseAcceptWritesTheTickedRowsAndParcel()
        Using run As New GatewayRun("TR-2", "FL", "Pinellas", 5341)
            Order(run, "CATIC", "CATIC", "1", "Ordered")
            Response(run, "CATIC", "1", ClosersReply)
            Synced(run, "TR-2")
            ' This partner's form needs btnAcceptEULA pressed before its orders grid is read.
            Dim noted = run.Start(3, "TR-2", "MainForm|partner|CATIC", "CATICTitleSearch|press|btnAcceptEULA", "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "CATICTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "CcDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "CcDifferences|press|uxUnselectAll",
                "CcDifferences|ticks|uxLienSearchDocumentsGridView", "CcDifferences|press|uxSelectAll", "CcDifferences|ticks|uxLienSearchDocumentsGridView",
                "CcDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "CcDifferences|press|uxAcceptChanges",
                "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID", "CATICTitleSearch|close")
            ' LOANAMOUNT 150000 is shown as 150,000.00 and the street row as PROPSTREET1. The four
            ' rows give four-digit ticks, and unticking row 1 leaves the loan amount out.
            Assert.Equal({"row: 1 Ordered", "row: TITLEVEST Ann Seller", "row: LOANAMOUNT 150,000.00", "row: PROPSTREET1 2 Oak Ave", "row: COMMITNO C-9",
                          "ticks: 0000", "ticks: 1111", "row: 1", "result: **SUCCESS**"}, noted)
            ' The unticked loan amount stays; the vesting, the street, the commitment number and the requirements (CAR) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-2").TITLEVEST, CStr(New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-2").LOANAMOUNT),
                String.Join(",", New welteTix.PropertyDAL(run.DataPath, db).GetRecord("TR-2").Select(Function(p) p.PROPSTREET.Trim())), New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-2")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-2").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.TEXT.Contains("Pay the 2023 taxes.")}"))})
            ' The loan amount reads 0 rather than 150000 because its row was unticked. The other
            ' three values and the CAR parcel are written.
            Assert.Equal({"Ann Seller", "0", "2 Oak Ave", "C-9", "CAR:True"}, written)
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub CaticsRefreshOnTheSecondOfTwoOrdersComparesThatOrdersResponse()
        Using run As New GatewayRun("TR-9", "FL", "Pinellas", 5920)
            Order(run, "CATIC", "CATIC", "1", "Ordered")
            Response(run, "CATIC", "1", ClosersReply)
            ' The second order was created the day before the first, and its response (2.json)
            ' holds C-2 instead of C-9.
            run.Put("titlesearches/2.json", "{ ""id"": 2, ""ClientID"": 1, ""CCMasterID"": 1, ""Partner"": ""CATIC"", ""OrderID"": ""2"", ""OrderStatus"": ""Ordered"", ""RequestType"": ""Title Search"", ""CreateDatetime"": ""2024-04-30T09:00:00"" }")
            run.Put("titlepartnerresponses/2.json", New Newtonsoft.Json.Linq.JObject From {{"Partner", "CATIC"}, {"OrderId", "2"}, {"TitleAgentXML", ClosersReply.Replace("C-9", "C-2")}}.ToString())
            Synced(run, "TR-9")
            ' Refresh is used on row index 1, the older order 2. Cancel then closes the
            ' differences without writing anything.
            Dim noted = run.Start(3, "TR-9", "MainForm|partner|CATIC", "CATICTitleSearch|press|btnAcceptEULA", "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|2|OrderID",
                "CATICTitleSearch|cell|uxTitleSearchDocumentsGridView|1|Refresh", "CcDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "CcDifferences|press|uxCancel", "CATICTitleSearch|close")
            ' The older order is listed second; its Refresh compares its own response, not the file's first.
            Assert.Equal({"row: 1", "row: 2"}, noted.Take(2))
            ' Seeing C-2 proves the differences came from order 2's response, not from order 1's
            ' C-9.
            Assert.Contains("row: COMMITNO C-2", noted)
        End Using
    End Sub

    <Fact>
    Public Sub CaticsDocumentNamedAsACloudDocumentOfItsTypeIsUploadedUnderItsNewName()
        Using storage As New Azurite(7512), run As New GatewayRun("TR-10", "FL", "Pinellas", 7513, storage.Port)
            ' AreDocsInCloud true makes the client's documents go to the blob store on
            ' storage.Port.
            run.Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""FL"", ""AreDocsInCloud"": true }")
            Order(run, "CATIC", "CATIC", "1", "Ordered")
            ' The reply gains a Title-type document whose content is "%PDF commitment",
            ' Base64-encoded inside the XML.
            Response(run, "CATIC", "1", ClosersReply.Replace("</CC_File>", "<DOCUMENT><NAME>Commitment.pdf</NAME><DOCUMENTTYPE>Title</DOCUMENTTYPE><BASE64>" &
                Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("%PDF commitment")) & "</BASE64></DOCUMENT></CC_File>"))
            Synced(run, "TR-10")
            ' This record is put after the sync and holds a Commitment.pdf of the same type, so
            ' the partner's document must be stored under another name.
            run.Put("documents/1.json", "{ ""DocumentID"": 1, ""ClientID"": 1, ""CCMasterId"": 1, ""DocumentName"": ""Commitment.pdf"", ""DocType"": ""Title"" }")
            ' The differences are cancelled, yet the documents list checked next holds the new
            ' name, so the upload doesn't wait for an accept. The name adds _UpdateTSR_ and
            ' today's month, day and four-digit year.
            run.Start(3, "TR-10", "MainForm|partner|CATIC", "CATICTitleSearch|press|btnAcceptEULA", "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID",
                "CATICTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh", "CcDifferences|rows|uxLienSearchDocumentsGridView|1|Code", "CcDifferences|press|uxCancel", "CATICTitleSearch|close")
            ' The stored Commitment.pdf stays; the partner's is uploaded beside it under the day's name.
            Assert.Contains($"Commitment_UpdateTSR_{Today:MMddyyyy}.pdf", run.Records("documents").Select(Function(d) d("DocumentName").ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub SytatosRefreshOffersTheResponseUntilItsDifferencesAreAcceptedNotWhenCancelled()
        Using run As New GatewayRun("TR-3", "FL", "Pinellas", 5342)
            ' Sytato's order id is a string id, not a number, and its status is Complete; the
            ' partnerlists record gives its FL product list.
            Order(run, "Sytato", "Sytato", "6f1c2b9e-77", "Complete")
            Response(run, "Sytato", "6f1c2b9e-77", ClosersReply)
            run.Put("partnerlists/sytato.json", "{ ""Partner"": ""Sytato"", ""List"": ""Products"", ""Items"": { ""FL"": [ { ""Name"": ""Searches"", ""Items"": [ { ""Id"": 501, ""Name"": ""Full Title Search"" } ] } ] } }")
            run.ZipCode("FL", "Pinellas", "103")
            Synced(run, "TR-3")
            ' Refresh is used twice: the first differences are cancelled, the second are accepted.
            ' The rows step reports the Refresh cell's text as "Refresh (1)".
            Dim noted = run.Start(3, "TR-3", "MainForm|partner|Sytato", "SytatoTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,Refresh",
                "SytatoTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh", "CcDifferences|rows|uxLienSearchDocumentsGridView|1|Code", "CcDifferences|press|uxCancel",
                "SytatoTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh", "CcDifferences|press|uxUnselectAll", "CcDifferences|ticks|uxLienSearchDocumentsGridView",
                "CcDifferences|press|uxSelectAll", "CcDifferences|untick|uxLienSearchDocumentsGridView|0|Selected", "CcDifferences|ticks|uxLienSearchDocumentsGridView",
                "CcDifferences|press|uxAcceptChanges", "SytatoTitleSearch|close")
            ' Only codes are read, so each row entry is just the code. Unticking row 0, the
            ' vesting, after selecting all gives "0111".
            Assert.Equal({"row: 6f1c2b9e-77 Refresh (1)", "row: TITLEVEST", "row: LOANAMOUNT", "row: PROPSTREET1", "row: COMMITNO", "ticks: 0000", "ticks: 0111", "result: **SUCCESS**"}, noted)
            ' The unticked vesting stays; the loan amount and the commitment number are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-3").TITLEVEST, CStr(New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-3").LOANAMOUNT),
                New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-3")?.COMMITNO})
            ' The vesting reads "" because it was unticked, while the loan amount 150000 and C-9
            ' are written.
            Assert.Equal({"", "150000", "C-9"}, written)
            ' The cancel left the response offered, since the second Refresh opened it again; only
            ' the accept makes it inactive.
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub TitleWavesRefreshOfACompleteOrderOpensItsDifferencesWhoseAcceptWritesTheTickedRowsAndRequirements()
        Using run As New GatewayRun("TR-4", "FL", "Pinellas", 5343)
            Order(run, "TitleWave", "TitleWave", "1", "Complete")
            ' TitleWave's reply is namespaced XML. Its Requirements and Exceptions each hold one
            ' text item, and Vestings holds one.
            Response(run, "TitleWave", "1", "<ns0:CloserChoiceUpdateOrderRequest xmlns:ns0=""http://fnf.messaging.net/ordermanagement/schemas/closerchoice/"">" &
                "<OrderIdentity><OrderNumber>TW-9</OrderNumber></OrderIdentity><Buyers/><Sellers/><Products><Product/></Products><Properties/><LegalDescription/>" &
                "<Requirements><StandardTextItem><Text>Pay the 2023 taxes.</Text></StandardTextItem></Requirements>" &
                "<Exceptions><StandardTextItem><Text>Easement of record.</Text></StandardTextItem></Exceptions>" &
                "<Vestings><StandardTextItem><Text>Ann Seller</Text></StandardTextItem></Vestings></ns0:CloserChoiceUpdateOrderRequest>")
            Synced(run, "TR-4")
            ' After the accept, a JalsaLorDocuments form is closed before the search form is.
            Dim noted = run.Start(3, "TR-4", "MainForm|partner|TitleWave", "TitleWaveTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "TitleWaveTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "TitleWaveDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "TitleWaveDifferences|press|uxUnselectAll", "TitleWaveDifferences|ticks|uxLienSearchDocumentsGridView",
                "TitleWaveDifferences|press|uxSelectAll", "TitleWaveDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "TitleWaveDifferences|ticks|uxLienSearchDocumentsGridView",
                "TitleWaveDifferences|press|uxAcceptChanges", "JalsaLorDocuments|close", "TitleWaveTitleSearch|close")
            ' There are two rows, COMMITNO and VESTINGS. Unticking row 1 after selecting all gives
            ' "10".
            Assert.Equal({"row: 1 Complete", "row: COMMITNO TW-9", "row: VESTINGS Ann Seller", "ticks: 00", "ticks: 10", "result: **SUCCESS**"}, noted)
            ' The unticked vesting stays; the commitment number, the requirements (CAR) and exceptions (CE) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-4").TITLEVEST, New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-4")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-4").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.TEXT.Contains("Pay the 2023 taxes.") Or p.TEXT.Contains("Easement of record.")}"))})
            ' The requirement is written as a CAR parcel and the exception as a CE parcel.
            Assert.Equal({"", "TW-9", "CAR:True,CE:True"}, written)
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub WestcorsRefreshOpensItsDifferencesWhoseAcceptWritesTheTickedRowsAndRequirements()
        Using run As New GatewayRun("TR-5", "FL", "Pinellas", 5344)
            ' The partner registers as WestcorTitleSearch while the order says Westcor. The
            ' credentials are an e-mail address and a number joined by a comma.
            Order(run, "WestcorTitleSearch", "Westcor", "W-77", "Ordered", "ann@example.com,4471")
            ' The response is stored under "WestCor", a different casing from the order's Westcor,
            ' and Refresh still finds it for W-77.
            Response(run, "WestCor", "W-77", "{""tvDTO"": {""COMMITNO"": ""W-1"", ""TITLEVESTED"": ""Ann Seller""}, ""clauses"": {""REQUIREMENTS"": [{""LONGCLAUSE"": ""Pay the 2023 taxes.""}]}}")
            Synced(run, "TR-5")
            ' The paints step watches the orders grid while it is idle, before Refresh is used.
            Dim noted = run.Start(3, "TR-5", "MainForm|partner|WestcorTitleSearch", "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "TitleSearchForm|paints|uxTitleSearchDocumentsGridView", "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "WestcorDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "WestcorDifferences|press|uxUnselectAll", "WestcorDifferences|ticks|uxLienSearchDocumentsGridView",
                "WestcorDifferences|press|uxSelectAll", "WestcorDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "WestcorDifferences|ticks|uxLienSearchDocumentsGridView",
                "WestcorDifferences|press|uxAcceptChanges", "JalsaLorDocuments|close", "TitleSearchForm|close")
            ' Its orders grid, idle for a second, paints no more (its CellFormatting's Update repainted it without end).
            Assert.Equal({"row: W-77 Ordered", "paints: 0", "row: COMMITNO W-1", "row: TITLEVESTED Ann Seller", "ticks: 00", "ticks: 10", "result: **SUCCESS**"}, noted)
            ' The unticked vesting stays; the commitment number and the requirements (CAR) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-5").TITLEVEST, New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-5")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-5").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.TEXT.Contains("Pay the 2023 taxes.")}"))})
            ' The vesting reads "" because it was unticked; W-1 and a CAR parcel with the
            ' requirement are written.
            Assert.Equal({"", "W-1", "CAR:True"}, written)
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub XchangeOrdersDocumentsKeptUnderTwoPartnerFilesAreBothCopiedIntoTheFileByDownload()
        Using blobs As New Azurite(5871), run As New GatewayRun("TR-10", "FL", "Pinellas", 5872, blobs.Port)
            run.Put("gatewaypartners/Beacon.json", "{ ""Section"": ""Title"", ""ShortName"": ""Beacon"", ""States"": [""FL""] }")
            run.Credentials("Beacon")
            ' The order's Documents name other partner files by clientid and ccmasterid, 7/70 and
            ' 8/80. The blob paths uploaded below match them.
            run.Put("titlesearches/1.json", "{ ""id"": 1, ""ClientID"": 1, ""CCMasterID"": 1, ""Partner"": ""Beacon"", ""OrderID"": ""X-5"", ""OrderStatus"": ""Completed"", ""CreateDatetime"": ""2024-05-01T09:00:00"", " &
                """Documents"": [ { ""DocumentName"": ""Survey.pdf"", ""extn"": "".pdf"", ""clientid"": 7, ""ccmasterid"": 70 }, { ""DocumentName"": ""Plat.pdf"", ""extn"": "".pdf"", ""clientid"": 8, ""ccmasterid"": 80 } ] }")
            ' One temp file is the source for both uploads: it is rewritten between them and
            ' deleted after.
            Dim source = Path.GetTempFileName()
            File.WriteAllText(source, "Survey of lot 4")
            blobs.Upload("7/70/Survey.pdf", source)
            File.WriteAllText(source, "Plat map")
            blobs.Upload("8/80/Plat.pdf", source)
            File.Delete(source)
            Dim noted = run.Start(3, "TR-10", "MainForm|partner|Beacon", "TitleSearchForm|rows|uxTitleSearchDocumentsGridView|1|OrderID", "TitleSearchForm|cell|uxTitleSearchDocumentsGridView|0|View",
                "JalsaLorDocuments|tick|uxTitleSearchDocumentsGridView|0|Select", "JalsaLorDocuments|tick|uxTitleSearchDocumentsGridView|1|Select", "JalsaLorDocuments|press|uxDownload", "TitleSearchForm|close")
            ' Each document is copied from its own partner file's folder into this file's and recorded with its size.
            Assert.Contains("message: 2 documents have been downloaded.", noted)
            ' Sizes are the byte lengths of the uploaded text: "Survey of lot 4" is 15 and "Plat
            ' map" is 8. OrderBy makes the comparison independent of record order.
            Assert.Equal({"Plat.pdf 8", "Survey.pdf 15"}, run.Records("documents").Select(Function(d) $"{d("DocumentName")} {d("FileSize")}").OrderBy(Function(d) d))
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderExpressOrderAcceptedIntoAnExistingFileOpensItsDifferencesWhoseAcceptWritesTheTickedRows()
        Using run As New GatewayRun("TR-6", "FL", "Pinellas", 5345)
            ' The order is Created, has no agent file number of the program's own, and carries its
            ' file number and sales price in additionalInfo.
            run.Put("orderexpressorders/1.json", "{ ""TitlePlantRequestID"": 1, ""OrderNumber"": ""OE-1"", ""UnderWriterClientID"": 1, ""ClientID"": 9, ""OrderStatus"": ""Created"", " &
                """CreatedBy"": ""agent@example.com"", ""CreatedDateTime"": ""2024-05-01T09:00:00"", ""RequestContent"": { ""orderTypeDescription"": ""Search"", " &
                """additionalInfo"": { ""UserFileNo"": ""AF-9"", ""salesPrice"": ""300000"" } } }")
            Synced(run, "TR-6")
            ' Hold opens the order. Setting uxFileNumber to TR-6 before the accept merges it into
            ' the synced file instead of a new one.
            Dim noted = run.OrderExpress("TR-6", "OrderExpressOrders|rows|uxNewOrdersGrid|1|OrderNumber", "OrderExpressOrders|cell|uxNewOrdersGrid|0|Hold",
                "OrderExpress|set|uxFileNumber|TR-6", "OrderExpress|press|uxAcceptOrder",
                "OrderExpressDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "OrderExpressDifferences|press|uxUnselectAll", "OrderExpressDifferences|ticks|uxLienSearchDocumentsGridView",
                "OrderExpressDifferences|press|uxSelectAll", "OrderExpressDifferences|untick|uxLienSearchDocumentsGridView|0|Selected", "OrderExpressDifferences|ticks|uxLienSearchDocumentsGridView",
                "OrderExpressDifferences|press|uxAcceptChanges", "OrderExpressOrders|close")
            ' After the merge prompt, four difference rows are shown. Unticking row 0, AGNTFILENO,
            ' after selecting all gives "0111", and the form closes with an empty result.
            Assert.Equal({"row: OE-1", "message: Merge Data Into File?", "row: AGNTFILENO AF-9", "row: AGNTCODE Search", "row: SALESPRICE 300,000.00", "row: CLOSETYPE FHA", "ticks: 0000", "ticks: 0111", "result: "}, noted)
            Dim written = Tables(run, Function(db) New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-6"))
            ' The unticked agent file number reads "", while the code Search and the sales price
            ' 300000 are written.
            Assert.Equal({"", "Search", "300000"}, {written.AGNTFILENO, written.AGNTCODE, CStr(written.SALESPRICE)})
            ' The accept marks the order Completed.
            Assert.Equal("Completed", run.Records("orderexpressorders").Single()("OrderStatus").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub AnInProgressOrderExpressOrdersUpdateOpensItsDifferencesWhoseAcceptWritesTheTickedRows()
        Using run As New GatewayRun("TR-7", "FL", "Pinellas", 5346)
            ' This update holds a lender, a purchase price, a property street and an empty
            ' buyer-seller list.
            Dim update = New Newtonsoft.Json.Linq.JObject From {{"LendName", "First Bank"}, {"PurchasePrice", 300000}, {"prop", New Newtonsoft.Json.Linq.JObject From {{"PROPSTREET", "2 Oak Ave"}}}, {"BuyerSeller", New Newtonsoft.Json.Linq.JArray()}}
            ' The update is serialized and then JSON-escaped with JsonConvert.ToString, so
            ' RequestContent holds a string, not an object. UpdateAvailable is 1 and AgentFileNum
            ' ties the order to TR-7.
            run.Put("orderexpressorders/1.json", "{ ""TitlePlantRequestID"": 1, ""OrderNumber"": ""OE-1"", ""UnderWriterClientID"": 1, ""ClientID"": 9, ""OrderStatus"": ""In Progress"", ""UpdateAvailable"": 1, " &
                """AgentFileNum"": ""TR-7"", ""CreatedBy"": ""agent@example.com"", ""CreatedDateTime"": ""2024-05-01T09:00:00"", ""Contents"": [ { ""TitlePlantRequestContentID"": 4, " &
                """TitlePlantRequestID"": 1, ""RequestType"": ""Update"", ""CreatedDateTime"": ""2024-05-02T09:00:00"", ""RequestContent"": " & Newtonsoft.Json.JsonConvert.ToString(update.ToString()) & " } ] }")
            Synced(run, "TR-7")
            ' The In Progress page is selected before its grid is read, and Updates leads to the
            ' update list whose row is viewed.
            Dim noted = run.OrderExpress("TR-7", "OrderExpressOrders|page|uxMainPageView|uxInProgressOrdersPageViewPage", "OrderExpressOrders|rows|uxInProgressOrdersGrid|1|FileNo", "OrderExpressOrders|cell|uxInProgressOrdersGrid|0|Updates",
                "OrderExpressUpdates|rows|uxUpdatesGrid|1|RequestType", "OrderExpressUpdates|press|uxViewUpdate", "OrderExpressDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "OrderExpressDifferences|press|uxSelectAll",
                "OrderExpressDifferences|untick|uxLienSearchDocumentsGridView|0|Selected", "OrderExpressDifferences|press|uxAcceptChanges", "OrderExpressUpdates|close", "OrderExpressOrders|close")
            ' Three rows are shown: LENDNAME, PROPSTREET and SALESPRICE, with 300000 displayed as
            ' 300,000.00. Unticking row 0 leaves the lender out.
            Assert.Equal({"row: TR-7", "row: Update", "row: LENDNAME First Bank", "row: PROPSTREET 2 Oak Ave", "row: SALESPRICE 300,000.00", "result: "}, noted)
            ' The unticked lender stays; the sales price and the street are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-7").LENDNAME, CStr(New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-7").SALESPRICE),
                String.Join(",", New welteTix.PropertyDAL(run.DataPath, db).GetRecord("TR-7").Select(Function(p) p.PROPSTREET.Trim()))})
            ' The lender reads "" because it was unticked; the sales price 300000 and the street
            ' are written.
            Assert.Equal({"", "300000", "2 Oak Ave"}, written)
        End Using
    End Sub

End Class
