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
    Private Shared Sub Order(run As GatewayRun, partner As String, orderPartner As String, orderId As String, status As String)
        run.Put($"gatewaypartners/{partner}.json", $"{{ ""Section"": ""Title"", ""ShortName"": ""{partner}"", ""States"": [""FL""] }}")
        run.Credentials(partner)
        run.Put("titlesearches/1.json", $"{{ ""id"": 1, ""ClientID"": 1, ""CCMasterID"": 1, ""Partner"": ""{orderPartner}"", ""OrderID"": ""{orderId}"", ""OrderStatus"": ""{status}"", ""RequestType"": ""Title Search"", ""CreateDatetime"": ""2024-05-01T09:00:00"" }}")
    End Sub

    Private Shared Sub Response(run As GatewayRun, partner As String, orderId As String, reply As String)
        run.Put("titlepartnerresponses/1.json", New Newtonsoft.Json.Linq.JObject From {{"Partner", partner}, {"OrderId", orderId}, {"TitleAgentXML", reply}}.ToString())
    End Sub

    Private Shared Function Tables(Of T)(run As GatewayRun, read As Func(Of DbRoutines, T)) As T
        Dim engine As New DbRoutines
        engine.InitializeCodebase(run.DataPath)
        Try
            Return read(engine)
        Finally
            engine.FinishCodebase()
        End Try
    End Function

    Private Const InvestorsReply As String = "{""SearchResponse"": {""Order"": {""VendorOrderNumber"": ""7"", " &
        """Commitments"": {""CommitmentNumber"": ""C-500"", ""CommitmentTitleVesting"": ""Ann Seller"", " &
        """CommitmentRequirements"": {""CommitmentRequirement"": [{""Text"": ""Pay the 2023 taxes.""}]}}}}}"

    <Fact>
    Public Sub SearchConnectsRefreshOpensInvestorsDifferencesWhoseAcceptWritesTheTickedRowsAndRequirements()
        Using run As New GatewayRun("TR-1", "FL", "Pinellas", 5340)
            Order(run, "SearchConnect", "SearchConnect", "7", "Ordered")
            Response(run, "Investors", "7", InvestorsReply)
            run.ZipCode("FL", "Pinellas", "103")
            Dim noted = run.Start(3, "TR-1", "MainForm|partner|SearchConnect", "TalveRiaSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "TalveRiaSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "InvestorTitleDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "InvestorTitleDifferences|press|uxUnselectAll",
                "InvestorTitleDifferences|ticks|uxLienSearchDocumentsGridView", "InvestorTitleDifferences|press|uxSelectAll", "InvestorTitleDifferences|ticks|uxLienSearchDocumentsGridView",
                "InvestorTitleDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "InvestorTitleDifferences|press|uxAcceptChanges",
                "TalveRiaSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID", "TalveRiaSearch|close")
            Assert.Equal({"row: 7 Ordered", "row: CommitmentNumber C-500", "row: TitleVesting Ann Seller", "ticks: 00", "ticks: 11", "row: 7", "result: **SUCCESS**"}, noted)
            ' The unticked vesting stays; the commitment number and the requirements (CAR, on the company's property) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-1").TITLEVEST, New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-1")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-1").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.PROPID = New welteTix.PropertyDAL(run.DataPath, db).GetRecord("TR-1", 1).PROPIDENT}:{p.TEXT.Contains("Pay the 2023 taxes.")}"))})
            Assert.Equal({"", "C-500", "CAR:True:True"}, written)
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

    ''' <summary>The file as the back end holds it once synced: 009's sync (ccData code 0) of the file, made by the first call, sent by the second.</summary>
    Private Shared Sub Synced(run As GatewayRun, fileNo As String)
        run.Start(0, fileNo)
        run.Start(0, fileNo)
    End Sub

    Private Const ClosersReply As String = "<CC_Export><CC_File><CCMASTER><TITLEVEST>Ann Seller</TITLEVEST><LOANAMOUNT>150000</LOANAMOUNT></CCMASTER>" &
        "<PROPERTY><PROPSTREET>2 Oak Ave</PROPSTREET><PARCEL><TYPECODE>CAR</TYPECODE><TEXT>Pay the 2023 taxes.</TEXT></PARCEL></PROPERTY>" &
        "<TICOMMITS><COMMITNO>C-9</COMMITNO></TICOMMITS></CC_File></CC_Export>"

    <Fact>
    Public Sub CaticsRefreshOpensClosersDifferencesWhoseAcceptWritesTheTickedRowsAndParcel()
        Using run As New GatewayRun("TR-2", "FL", "Pinellas", 5341)
            Order(run, "CATIC", "CATIC", "1", "Ordered")
            Response(run, "CATIC", "1", ClosersReply)
            Synced(run, "TR-2")
            Dim noted = run.Start(3, "TR-2", "MainForm|partner|CATIC", "CATICTitleSearch|press|btnAcceptEULA", "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID,OrderStatus",
                "CATICTitleSearch|cell|uxTitleSearchDocumentsGridView|0|Refresh",
                "CcDifferences|rows|uxLienSearchDocumentsGridView|1|Code,New", "CcDifferences|press|uxUnselectAll",
                "CcDifferences|ticks|uxLienSearchDocumentsGridView", "CcDifferences|press|uxSelectAll", "CcDifferences|ticks|uxLienSearchDocumentsGridView",
                "CcDifferences|untick|uxLienSearchDocumentsGridView|1|Selected", "CcDifferences|press|uxAcceptChanges",
                "CATICTitleSearch|rows|uxTitleSearchDocumentsGridView|1|OrderID", "CATICTitleSearch|close")
            Assert.Equal({"row: 1 Ordered", "row: TITLEVEST Ann Seller", "row: LOANAMOUNT 150,000.00", "row: PROPSTREET1 2 Oak Ave", "row: COMMITNO C-9",
                          "ticks: 0000", "ticks: 1111", "row: 1", "result: **SUCCESS**"}, noted)
            ' The unticked loan amount stays; the vesting, the street, the commitment number and the requirements (CAR) are written.
            Dim written = Tables(run, Function(db) {New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-2").TITLEVEST, CStr(New welteTix.CcMasterDAL(run.DataPath, db).GetRecord("TR-2").LOANAMOUNT),
                String.Join(",", New welteTix.PropertyDAL(run.DataPath, db).GetRecord("TR-2").Select(Function(p) p.PROPSTREET.Trim())), New welteTix.TiCommitsDAL(run.DataPath, db).GetRecord("TR-2")?.COMMITNO,
                String.Join(",", New welteTix.ParcelDAL(run.DataPath, db).GetParcels("TR-2").Select(Function(p) $"{p.TYPECODE.Trim()}:{p.TEXT.Contains("Pay the 2023 taxes.")}"))})
            Assert.Equal({"Ann Seller", "0", "2 Oak Ave", "C-9", "CAR:True"}, written)
            Assert.Equal("False", run.Records("titlepartnerresponses").Single()("Active").ToString())
        End Using
    End Sub

End Class
