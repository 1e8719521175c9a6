' Each test first seeds a closing file in a PartnerFormHost's company tables and in its back-end
' store. It then asks a DifferencesJob made by the host to open one partner's differences form on
' a reply. Drive returns five strings: the listed rows as Code=Current>New joined by semicolons,
' the tick patterns after Unselect All and after Select All, whether the button disposed the form,
' and the messages Answering gathered. Each job method appends the values it then reads back from
' the DBF tables, so tests check those from the sixth element on. Every job method opens its own
' engine on the data path and closes it before returning.
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports welteTix
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 010's accept-differences forms, each through the form itself as its title search opens it: Load
''' fills the grid from the partner's reply and the file the back end's stand-in holds, Unselect All
''' and Select All untick and tick every row, Accept Changes writes the ticked rows to the company's
''' DBF tables and closes, Cancel closes writing nothing.
''' </summary>
<Collection("Forms")>
Public Class DifferencesFormsTests

    ''' <summary>Runs in the host's domain, on its company copy.</summary>
    Public Class DifferencesJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Opened by Open at the start of each job method and shared with the form that method
        ''' builds and the DAL reads after it.
        ''' </summary>
        Private engine As DbRoutines
        Private dataPath As String

        Private Sub Open(data As String)
            dataPath = data
            engine = New DbRoutines
            engine.InitializeCodebase(dataPath)
        End Sub

        ''' <summary>
        ''' Any public or non-public instance property of the form, cast to T; an unknown name gives
        ''' a NullReferenceException.
        ''' </summary>
        Private Shared Function Control(Of T)(form As System.Windows.Forms.Form, name As String) As T
            Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form), T)
        End Function

        Private Shared Function Ticks(form As System.Windows.Forms.Form) As String
            ' The first cell of each row is read as the tick, one character per row; for example,
            ' four ticked rows give "1111" and none give "0000".
            Return String.Concat(Control(Of RadGridView)(form, "uxLienSearchDocumentsGridView").Rows.Select(Function(r) If(CBool(r.Cells(0).Value), "1", "0")))
        End Function

        ''' <summary>Shows the form (Load), then Unselect All, Select All, unticks the rows of the codes given, and clicks the button.</summary>
        Private Shared Function Drive(form As System.Windows.Forms.Form, button As String, ParamArray untick As String()) As String()
            ' The rows are captured right after Load fills the grid, before any click changes the
            ' ticks.
            Dim messages = PartnerFormHost.Answering(form, AddressOf form.Show)
            Dim grid = Control(Of RadGridView)(form, "uxLienSearchDocumentsGridView")
            Dim rows = String.Join(";", grid.Rows.Select(Function(r) $"{r.Cells("Code").Value}={r.Cells("Current").Value}>{r.Cells("New").Value}"))
            Control(Of RadButton)(form, "uxUnselectAll").PerformClick()
            Dim none = Ticks(form)
            Control(Of RadButton)(form, "uxSelectAll").PerformClick()
            Dim all = Ticks(form)
            ' These cells are cleared after Select All, so the button sees every row ticked except
            ' the rows whose codes were given.
            For Each row In grid.Rows.Where(Function(r) untick.Contains(CStr(r.Cells("Code").Value)))
                row.Cells(0).Value = False
            Next
            ' Messages raised by the button are appended after those raised by Load.
            messages.AddRange(PartnerFormHost.Answering(form, AddressOf Control(Of RadButton)(form, button).PerformClick))
            ' IsDisposed after the button tells whether it closed the form.
            Return {rows, none, all, form.IsDisposed.ToString(), String.Join("|", messages)}
        End Function

        Public Function Investors(data As String, reply As String, button As String) As String()
            Open(data)
            Dim shown As String()
            ' The reply travels in TitleAgentXML even though it is JSON. OrderId 77 matches the
            ' form's orderId.
            Using form As New InvestorTitleDifferences With {
                .args = {"1001", "IT-1", dataPath}, .dbEngine = engine, .orderId = 77,
                .responses = {New ccLink.tblTitlePartnerResponse With {.id = 5, .OrderId = "77", .TitleAgentXML = reply}}}
                ' The ownership interest row is unticked, so its estate type must not be written.
                shown = Drive(form, button, "OwnershipInterest")
            End Using
            Dim commit = New TiCommitsDAL(dataPath, engine).GetRecord("IT-1")
            Dim owner = New TiOwnersDAL(dataPath, engine).GetRecord("IT-1")
            Dim parcels = New ParcelDAL(dataPath, engine).GetParcels("IT-1")
            ' The null-conditional skips the rest of the chain when there is no commitment or
            ' owner's record, giving Nothing. Each parcel becomes TYPECODE:True or TYPECODE:False,
            ' depending on whether its text holds the reply's tax requirement.
            Dim written = {New CcMasterDAL(dataPath, engine).GetRecord("IT-1").TITLEVEST, commit?.COMMITNO, commit?.EFFDATE?.ToString("MM/dd/yyyy"),
                           owner?.POLICYNO, owner?.COVERAGE.ToString(), owner?.ESTATETYP,
                           String.Join(",", parcels.Select(Function(p) p.TYPECODE.Trim() & ":" & p.TEXT.Contains("Pay the 2023 taxes.").ToString()))}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        Public Function Closers(data As String, reply As String, button As String) As String()
            Open(data)
            Dim shown As String()
            ' This form takes the reply as a plain Response string together with the partner's
            ' name and order id.
            Using form As New CcDifferences With {.args = {"1001", "CD-1", dataPath}, .DbEngine = engine, .Response = reply, .PartnerName = "CATIC", .OrderId = "9"}
                ' The loan amount row is unticked.
                shown = Drive(form, button, "LOANAMOUNT")
            End Using
            Dim master = New CcMasterDAL(dataPath, engine).GetRecord("CD-1")
            Dim buyer = New BsInfoDAL(dataPath, engine).GetRecord("CD-1", "B", 1)
            Dim commit = New TiCommitsDAL(dataPath, engine).GetRecord("CD-1")
            Dim parcels = New ParcelDAL(dataPath, engine).GetParcels("CD-1")
            ' LOANAMOUNT.ToString gives the bare decimal, for example 100000, while the grid shows
            ' 100,000.00.
            Dim written = {master.TITLEVEST, master.LOANAMOUNT.ToString(), New PropertyDAL(dataPath, engine).GetRecord("CD-1", 1).PROPSTREET,
                           commit?.COMMITNO, commit?.EFFDATE?.ToString("MM/dd/yyyy"), New TiOwnersDAL(dataPath, engine).GetRecord("CD-1")?.POLICYNO,
                           buyer?.BSNAME, buyer?.BSCITY,
                           String.Join(",", parcels.Select(Function(p) p.TYPECODE.Trim() & ":" & p.TEXT.Contains("Pay the 2023 taxes.").ToString()))}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>Shows Holly's dialog (Load) on the reply and gives the rows it lists and any message.</summary>
        Public Function Hollys(data As String, reply As String) As String()
            Open(data)
            Using form As New HollysTitleDifference With {.args = {"1001", "HT-1", dataPath}, .dbEngine = engine,
                .responses = {New ccLink.tblTitlePartnerResponse With {.id = 5, .OrderId = "77", .TitleAgentXML = reply}}}
                Dim messages = PartnerFormHost.Answering(form, AddressOf form.Show)
                Dim rows = String.Join(";", Control(Of RadGridView)(form, "uxChangesGrid").Rows.Select(Function(r) $"{r.Cells("Name").Value}={r.Cells("Current").Value}>{r.Cells("New").Value}"))
                ' The engine is closed before Using disposes the form.
                engine.FinishCodebase()
                Return {rows, String.Join("|", messages)}
            End Using
        End Function

        Public Function OrderExpress(data As String, button As String) As String()
            Open(data)
            Dim shown As String()
            ' The update is built here rather than parsed from a reply; its purchase price of
            ' 300000 becomes the SALESPRICE row.
            Dim update As New OrderExpressUpdateDiff With {.LendName = "First Bank", .PurchasePrice = 300000D,
                .prop = New ccLink.PROPERTY With {.PROPSTREET = "2 Oak Ave"},
                .BuyerSeller = {New ccLink.BSINFO With {.BSFLAG = "B", .BSORDER = 1, .BSNAME = "Bob Buyer", .BSFIRST = "Bob"}}}
            Using form As New OrderExpressDifferences With {.fileNo = "OE-1", .dataPath = dataPath, .dbEngine = engine, .userName = "ann",
                .entCCMaster = New CcMasterDAL(dataPath, engine).GetRecord("OE-1"), .UpdateDifferences = update, .AlreadyExists = True}
                shown = Drive(form, button, "SALESPRICE")
            End Using
            Dim master = New CcMasterDAL(dataPath, engine).GetRecord("OE-1")
            Dim buyer = New BsInfoDAL(dataPath, engine).GetRecord("OE-1", "B", 1)
            ' SALESPRICE may be Nothing, so it falls back to 0D; an unwritten empty price reads
            ' "0".
            Dim written = {master.LENDNAME, If(master.SALESPRICE, 0D).ToString(), New PropertyDAL(dataPath, engine).GetRecord("OE-1", 1).PROPSTREET, buyer?.BSNAME, buyer?.BSFIRST}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>The TitleWave or Westcor form on a reply, driven to its Cancel; then what the tables hold.</summary>
        Public Function Cancelled(data As String, partner As String, reply As String) As String()
            Open(data)
            Dim shown As String()
            Dim responses = {New ccLink.tblTitlePartnerResponse With {.id = 3, .OrderId = "12", .Partner = partner, .TitleAgentXML = reply}}
            ' The CType gives both branches of If the common type Form.
            Using form As System.Windows.Forms.Form = If(partner = "TitleWave",
                    CType(New TitleWaveDifferences With {.args = {"1001", "TW-1", dataPath}, .dbEngine = engine, .responses = responses}, System.Windows.Forms.Form),
                    New WestcorDifferences With {.args = {"1001", "TW-1", dataPath}, .dbEngine = engine, .responses = responses})
                ' No rows are unticked; Cancel alone is clicked.
                shown = Drive(form, "uxCancel")
            End Using
            ' Only the vesting and the commitment number are read back; with nothing written they
            ' stay as seeded, with no commitment record.
            Dim written = {New CcMasterDAL(dataPath, engine).GetRecord("TW-1").TITLEVEST, New TiCommitsDAL(dataPath, engine).GetRecord("TW-1")?.COMMITNO}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>Westcor's form on a reply, driven to its Accept Changes; then the commitment's effective date and time and the owner's estate type.</summary>
        Public Function WestcorAccepted(data As String, reply As String) As String()
            Open(data)
            Dim shown As String()
            Dim responses = {New ccLink.tblTitlePartnerResponse With {.id = 3, .OrderId = "12", .Partner = "WestcorTitleSearch", .TitleAgentXML = reply}}
            Using form As New WestcorDifferences With {.args = {"1001", "WC-1", dataPath}, .dbEngine = engine, .responses = responses}
                ' Every row stays ticked.
                shown = Drive(form, "uxAcceptChanges")
            End Using
            Dim commit = New TiCommitsDAL(dataPath, engine).GetRecord("WC-1")
            ' EFFTIME.ToString gives the stored integer as it is.
            Dim written = {commit?.EFFDATE?.ToString("MM/dd/yyyy"), commit?.EFFTIME.ToString(), New TiOwnersDAL(dataPath, engine).GetRecord("WC-1")?.ESTATETYP}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>The Fund's form on a reply, driven to its Accept Changes; then the lender's and the owner's estate types.</summary>
        Public Function FundAccepted(data As String, reply As String) As String()
            Open(data)
            Dim shown As String()
            Using form As New FundDifferences With {.args = {"1001", "FD-1", dataPath}, .dbEngine = engine,
                .responses = {New ccLink.tblTitlePartnerResponse With {.id = 5, .OrderId = "77", .TitleAgentXML = reply}}}
                shown = Drive(form, "uxAcceptChanges")
            End Using
            ' Both the lender's and the owner's policy records are read, to show which of them the
            ' form wrote.
            Dim written = {New TiLendersDAL(dataPath, engine).GetRecord("FD-1")?.ESTATETYP, New TiOwnersDAL(dataPath, engine).GetRecord("FD-1")?.ESTATETYP}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>
        ''' WFG's form on a response that lists two properties, 1 Main St and 2 Oak Ave, driven to its
        ''' Accept Changes with the rows of the codes given unticked; then the file's property streets
        ''' and its commitment number.
        ''' </summary>
        Public Function WfgAccepted(data As String, ParamArray untick As String()) As String()
            Open(data)
            Dim shown As String()
            ' The response is built in code. Its empty city, state and zip strings still produce
            ' rows for each of the two properties.
            Dim response As New WFGData With {.Data = New WFGResponseData With {.WFGFileNumber = "WFG-1", .CommitDate = #5/1/2024#, .CountyName = "",
                .Properties = {New Property1 With {.Address = "1 Main St", .City = "", .State = "", .Zip = ""}, New Property1 With {.Address = "2 Oak Ave", .City = "", .State = "", .Zip = ""}},
                .Buyers = {}, .Sellers = {}, .RequirementsAndExceptions = {}, .AttachedDocuments = {}}}
            Using form As New WFGDifferences With {.args = {"1001", "WF-1", dataPath, "", "", "False"}, .dbEngine = engine, .responses = response}
                ' The given codes are unticked after Select All.
                shown = Drive(form, "uxAcceptChanges", untick)
            End Using
            ' Every property record of the file is read back, each street trimmed and all of them
            ' joined by commas; an added blank property shows as an empty item.
            Dim written = {String.Join(",", New PropertyDAL(dataPath, engine).GetRecord("WF-1").Select(Function(p) p.PROPSTREET?.Trim())),
                           New TiCommitsDAL(dataPath, engine).GetRecord("WF-1")?.COMMITNO}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>JALROVIO's form on a reply, driven to its Accept Changes; then the file's lender insured and attachment texts.</summary>
        Public Function JalsaLorAccepted(data As String, reply As String) As String()
            Open(data)
            Dim shown As String()
            Using form As New JalsaLorDifference With {.args = {"1001", "JL-1", dataPath}, .dbEngine = engine,
                .responses = {New ccLink.tblTitlePartnerResponse With {.id = 5, .OrderId = "77", .TitleAgentXML = reply}}}
                shown = Drive(form, "uxAcceptChanges")
            End Using
            Dim master = New CcMasterDAL(dataPath, engine).GetRecord("JL-1")
            ' The insured text and the attachment text, which the form's row joins into one value.
            Dim written = {master.LENDINSURE, master.LENDATTACH}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function

        ''' <summary>WFG's form on a response whose loan amount is given, driven to its Cancel; the rows it listed.</summary>
        Public Function WfgRows(data As String, loan As Decimal) As String
            Open(data)
            Dim response As New WFGData With {.Data = New WFGResponseData With {.WFGFileNumber = "WFG-1", .LoanAmount = loan,
                .Properties = {}, .Buyers = {}, .Sellers = {}, .RequirementsAndExceptions = {}, .AttachedDocuments = {}}}
            Using form As New WFGDifferences With {.args = {"1001", "WF-1", dataPath, "", "", "False"}, .dbEngine = engine, .responses = response}
                ' Assigning to the function name sets the return value; only the row list, element
                ' 0, is returned.
                WfgRows = Drive(form, "uxCancel")(0)
            End Using
            engine.FinishCodebase()
        End Function

        ''' <summary>Old Republic's form given no response, shown: the boxes and forms that open as it closes itself.</summary>
        Public Function OldRepublicWithoutResponse(data As String) As String()
            Open(data)
            ' An empty responses array, so the form has nothing to compare.
            Using form As New OldRepublicDifferences With {.args = {"1001", "OR-1", dataPath}, .dbEngine = engine, .partner = "OldRepublicTitleSearch", .responses = {}}
                Dim shown = PartnerFormHost.Answering(form, AddressOf form.Show)
                engine.FinishCodebase()
                Return shown.ToArray()
            End Using
        End Function

        ''' <summary>Old Republic's form on an imported reply (no response), driven to its Accept Changes; then the file's sales price.</summary>
        Public Function OldRepublicImported(data As String, reply As String) As String()
            Open(data)
            Dim shown As String()
            ' theXml is set and responses is not.
            Using form As New OldRepublicDifferences With {.args = {"1001", "OR-1", dataPath}, .dbEngine = engine, .partner = "OldRepublicTitleSearch", .theXml = reply}
                shown = Drive(form, "uxAcceptChanges")
            End Using
            ' SALESPRICE may be Nothing, so it falls back to 0D before ToString.
            Dim written = {If(New CcMasterDAL(dataPath, engine).GetRecord("OR-1").SALESPRICE, 0D).ToString()}
            engine.FinishCodebase()
            Return shown.Concat(written).ToArray()
        End Function
    End Class

    ''' <summary>
    ''' A closing file in the company's tables and the same in the back end's store: title vested in
    ''' "Old Vesting", a loan of 100,000 and one property, 1 Main St.
    ''' </summary>
    Private Shared Sub AddFile(host As PartnerFormHost, fileNo As String)
        ' This engine only seeds the tables and is closed before any job opens its own.
        Dim engine As New DbRoutines
        engine.InitializeCodebase(host.DataPath)
        Dim files As New CcMasterDAL(host.DataPath, engine)
        Dim master = files.Initialize_Field_Values()
        master.TITLEVEST = "Old Vesting"
        master.LOANAMOUNT = 100000D
        Assert.True(files.AddRecord(master, fileNo))
        Dim props As New PropertyDAL(host.DataPath, engine)
        Dim prop = props.Initialize_Field_Values()
        prop.PROPSTREET = "1 Main St"
        ' The back-end copy reuses this record's PROPIDENT, so the two views name the same
        ' property.
        Assert.True(props.AddRecord(prop, fileNo))
        engine.FinishCodebase()
        ' Stored as file 1, matching the CCMasterID of 1 in the JSON.
        host.Put("files", "1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": """ & fileNo & """, ""TITLEVEST"": ""Old Vesting"", ""LOANAMOUNT"": 100000, ""REFINANCE"": false}," &
                 """Property"": [{""PROPIDENT"": " & prop.PROPIDENT & ", ""PROPSTREET"": ""1 Main St""}], ""Parcel"": [], ""BSInfo"": [], ""Bscorp"": [], ""TiCommit"": {}, ""TiOwner"": {}, ""TiLender"": {}}")
    End Sub

    ''' <summary>
    ''' Its commitment number, effective date, vesting and ownership interest become the four rows;
    ''' the owner's policy and the two requirements are written without rows.
    ''' </summary>
    Private Const InvestorsReply As String = "{""SearchResponse"": {""ITCTrackingNumber"": ""T-1"", ""Order"": {""VendorOrderNumber"": ""77"", " &
        """Commitments"": {""CommitmentNumber"": ""C-500"", ""EffectiveDateUtc"": ""2024-05-01T00:00:00"", ""OwnershipInterest"": ""Fee Simple"", ""CommitmentTitleVesting"": ""Ann Seller"", " &
        """CommitmentRequirements"": {""CommitmentRequirement"": [{""Text"": ""Pay the 2023 taxes.""}, {""Text"": ""Record the deed.""}]}}, " &
        """PolicyInfo"": {""Policies"": {""Policy"": [{""PolicyTypeId"": ""Owner"", ""Insured"": ""Bob Buyer"", ""PolicyNumber"": ""OP-1"", ""PolicyCoverageAmount"": ""250000""}]}}}}}"

    <Fact>
    Public Sub InvestorsAcceptWritesTheTickedRowsPoliciesAndTextsToTheFilesTables()
        Using host As New PartnerFormHost(5250)
            AddFile(host, "IT-1")
            Dim job = host.Job(Of DifferencesJob)()
            Dim result = job.Investors(host.DataPath, InvestorsReply, "uxAcceptChanges")
            Assert.Equal("", result(4))
            ' New fields have an empty current value; only the vesting compares the seeded value
            ' with the reply's.
            Assert.Equal("CommitmentNumber=>C-500;CommitmentEffectiveDate=>05/01/2024;TitleVesting=Old Vesting>Ann Seller;OwnershipInterest=>Fee Simple", result(0))
            Assert.Equal({"0000", "1111", "True", ""}, result.Skip(1).Take(4))
            ' The unticked estate type stays; the owner's policy and the requirements (CAR) and insured (CR) texts are written.
            Assert.Equal({"Ann Seller", "C-500", "05/01/2024", "OP-1", "250000", "", "CAR:True,CR:False"}, result.Skip(5))
        End Using
    End Sub

    ''' <summary>
    ''' Each element of this export maps to one row, named after its field and numbered where a
    ''' table can hold several records.
    ''' </summary>
    Private Const ClosersReply As String = "<CC_Export><CC_File><CCMASTER><TITLEVEST>Ann Seller</TITLEVEST><LOANAMOUNT>150000</LOANAMOUNT></CCMASTER>" &
        "<PROPERTY><PROPSTREET>2 Oak Ave</PROPSTREET><PARCEL><TYPECODE>CAR</TYPECODE><TEXT>Pay the 2023 taxes.</TEXT></PARCEL></PROPERTY>" &
        "<TICOMMITS><COMMITNO>C-9</COMMITNO><EFFDATE>05/01/2024</EFFDATE></TICOMMITS><TIOWNERS><POLICYNO>OP-9</POLICYNO></TIOWNERS>" &
        "<BSINFO><BSFIRST>Bob</BSFIRST><BSLASTNAME>Buyer</BSLASTNAME><BSNAME>Bob Buyer</BSNAME><BSCITY>Austin</BSCITY><BSFLAG>B</BSFLAG><BSORDER>1</BSORDER></BSINFO>" &
        "</CC_File></CC_Export>"

    <Fact>
    Public Sub ClosersChoiceAcceptWritesEachTickedRowToItsTable()
        Using host As New PartnerFormHost(5252)
            AddFile(host, "CD-1")
            Dim result = host.Job(Of DifferencesJob)().Closers(host.DataPath, ClosersReply, "uxAcceptChanges")
            Assert.Equal("", result(4))
            ' The loan amount is shown with grouping and two decimals on both sides.
            Assert.Equal("TITLEVEST=Old Vesting>Ann Seller;LOANAMOUNT=100,000.00>150,000.00;PROPSTREET1=1 Main St>2 Oak Ave;COMMITNO=>C-9;EFFDATE=>05/01/2024;" &
                         "POLICYNO=>OP-9;BUYER1=>Bob Buyer;BUYER1CITY=>Austin", result(0))
            ' Eight rows, so eight ticks.
            Assert.Equal({"00000000", "11111111", "True", ""}, result.Skip(1).Take(4))
            ' The unticked loan amount stays.
            Assert.Equal({"Ann Seller", "100000", "2 Oak Ave", "C-9", "05/01/2024", "OP-9", "Bob Buyer", "Austin", "CAR:True"}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub OrderExpressAcceptWritesTheTickedUpdateToTheFilesTables()
        Using host As New PartnerFormHost(5253)
            AddFile(host, "OE-1")
            Dim result = host.Job(Of DifferencesJob)().OrderExpress(host.DataPath, "uxAcceptChanges")
            Assert.Equal("", result(4))
            ' A seeded file with no sales price shows its current value as ".00".
            Assert.Equal("BBSFIRST1=>Bob;BBSNAME1=>Bob Buyer;LENDNAME=>First Bank;PROPSTREET=1 Main St>2 Oak Ave;SALESPRICE=.00>300,000.00", result(0))
            Assert.Equal({"00000", "11111", "True", ""}, result.Skip(1).Take(4))
            ' The unticked sales price stays.
            Assert.Equal({"First Bank", "0", "2 Oak Ave", "Bob Buyer", "Bob"}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub HollysComparesEachBuyerAndSellerWithTheCityAndStateOfItsList()
        Using host As New PartnerFormHost(6202)
            AddFile(host, "HT-1")
            ' File 1 is put again, now holding one buyer with a city and state and one seller with
            ' a city and an empty state.
            host.Put("files", "1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""HT-1"", ""LOANAMOUNT"": 100000}, ""Property"": [{""PROPIDENT"": 1}], ""Parcel"": [], ""BSInfo"": [" &
                     "{""BSFLAG"": ""B"", ""BSORDER"": 1, ""BSFIRST"": ""Ann"", ""BSMIDDLE"": """", ""BSLASTNAME"": ""Buyer"", ""BSCITY"": ""Austin"", ""BSSTATE"": ""TX""}, " &
                     "{""BSFLAG"": ""S"", ""BSORDER"": 1, ""BSFIRST"": ""Bob"", ""BSMIDDLE"": """", ""BSLASTNAME"": ""Seller"", ""BSCITY"": ""Dallas"", ""BSSTATE"": """"}], ""Bscorp"": []}")
            Dim result = host.Job(Of DifferencesJob)().Hollys(host.DataPath,
                "<APPLICATION><BUYERS><CITY_STATE>Austin,TX</CITY_STATE><BUYER0><FIRSTNAME>Ann</FIRSTNAME><MIDDLENAME/><LASTNAME>Buyer</LASTNAME></BUYER0></BUYERS>" &
                "<SELLERS><CITY_STATE>Dallas</CITY_STATE><SELLER0><FIRSTNAME>Bob</FIRSTNAME><MIDDLENAME/><LASTNAME>Seller</LASTNAME></SELLER0></SELLERS>" &
                "<LENDER><NAME>First Bank</NAME></LENDER><REQUIREMENTS/><EXCEPTIONS/><DESCRIPTIONS/></APPLICATION>")
            ' The parties agree with the file (a city with no state included), so only the new lender is listed, with no error.
            Assert.Equal({"LENDNAME=>First Bank", ""}, result)
        End Using
    End Sub

    <Fact>
    Public Sub TitleWaveSelectsUnselectsAndCancelsWritingNothing()
        Using host As New PartnerFormHost(5254)
            AddFile(host, "TW-1")
            Dim result = host.Job(Of DifferencesJob)().Cancelled(host.DataPath, "TitleWave",
                "<ns0:CloserChoiceUpdateOrderRequest xmlns:ns0=""http://fnf.messaging.net/ordermanagement/schemas/closerchoice/""><OrderIdentity><OrderNumber>TW-9</OrderNumber></OrderIdentity>" &
                "<Buyers/><Sellers/><Products><Product/></Products><Properties/><LegalDescription/><Requirements/><Exceptions/></ns0:CloserChoiceUpdateOrderRequest>")
            ' The reply yields a single row from its order number, so the tick patterns are one
            ' character each, and Cancel leaves no commitment record.
            Assert.Equal({"COMMITNO=>TW-9", "0", "1", "True", "", "Old Vesting", Nothing}, result)
        End Using
    End Sub

    <Fact>
    Public Sub WestcorSelectsUnselectsAndCancelsWritingNothing()
        Using host As New PartnerFormHost(5255)
            AddFile(host, "TW-1")
            Dim result = host.Job(Of DifferencesJob)().Cancelled(host.DataPath, "WestcorTitleSearch", "{""tvDTO"": {""COMMITNO"": ""W-1"", ""TITLEVESTED"": ""Ann Seller""}}")
            ' Two rows: a new commitment number and a changed vesting.
            Assert.Equal({"COMMITNO=>W-1;TITLEVESTED=Old Vesting>Ann Seller", "00", "11", "True", "", "Old Vesting", Nothing}, result)
        End Using
    End Sub

    ''' <summary>A file in the company's tables with no property (another file has one); the back end's copy is given.</summary>
    Private Shared Sub AddBareFile(host As PartnerFormHost, fileNo As String, stored As String)
        ' Seeds the file with default fields only, and the only property record under another file
        ' number.
        Dim engine As New DbRoutines
        engine.InitializeCodebase(host.DataPath)
        Dim files As New CcMasterDAL(host.DataPath, engine)
        Assert.True(files.AddRecord(files.Initialize_Field_Values(), fileNo))
        Dim props As New PropertyDAL(host.DataPath, engine)
        ' The property table is not empty, but this file has no property in it.
        Assert.True(props.AddRecord(props.Initialize_Field_Values(), "OTHER-1"))
        engine.FinishCodebase()
        host.Put("files", "1", stored)
    End Sub

    <Fact>
    Public Sub WestcorAcceptStoresAnAfternoonEffectiveTimeAndARefinancesOwnerEstate()
        Using host As New PartnerFormHost(7300)
            ' A refinance whose commitment is effective at 2:30:15 AM, its lender's estate Fee Simple and its owner's Leasehold.
            AddBareFile(host, "WC-1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""WC-1"", ""REFINANCE"": true}, ""Property"": [], ""Parcel"": [], ""BSInfo"": [], ""Bscorp"": []," &
                        """TiCommit"": {""EFFDATE"": ""2024-05-01T00:00:00"", ""EFFTIME"": 23015}, ""TiOwner"": {""ESTATETYP"": ""Leasehold""}, ""TiLender"": {""ESTATETYP"": ""Fee Simple""}}")
            Dim result = host.Job(Of DifferencesJob)().WestcorAccepted(host.DataPath, "{""tvDTO"": {""COMMITMENTEFFECTIVEDATE"": ""05/01/2024 2:30:15 PM"", ""ESTATE"": ""Fee Simple""}}")
            Assert.Equal("", result(4))
            ' The reply's 2:30:15 PM differs from the stored morning time, and its estate from the owner's.
            Assert.Equal("COMMITMENTEFFECTIVEDATE=05/01/2024 02:30:15>05/01/2024 14:30:15;ESTATE=Leasehold>Fee Simple", result(0))
            ' The accepted 14:30:15 is stored the same way, as 143015.
            Assert.Equal({"05/01/2024", "143015", "Fee Simple"}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub FundAcceptWritesARefinancesEstateTypeToItsLenderPolicy()
        Using host As New PartnerFormHost(7352)
            AddBareFile(host, "FD-1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""FD-1"", ""REFINANCE"": true}, ""Property"": [], ""Parcel"": [], ""BSInfo"": [], ""Bscorp"": []," &
                        """TiCommit"": {}, ""TiOwner"": {}, ""TiLender"": {""ESTATETYP"": ""Fee Simple""}}")
            Dim result = host.Job(Of DifferencesJob)().FundAccepted(host.DataPath, "<ns0:FundProduct xmlns:ns0=""http://TheFund.PODS.Services.Generic.Schemas.VendorProductDelivery"">" &
                "<ns0:policies><ns0:titleVestedInType>Leasehold</ns0:titleVestedInType></ns0:policies></ns0:FundProduct>")
            ' The row's current value is the lender's estate type, since the file is a refinance.
            Assert.Equal({"ns0:titleVestedInType=Fee Simple>Leasehold", "True", ""}, {result(0), result(3), result(4)})
            ' A refinance has only the lender's policy, whose estate type was shown; no owner's policy is made.
            Assert.Equal({"Leasehold", Nothing}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub WfgAcceptAddsASecondPropertyToAFileWithNone()
        Using host As New PartnerFormHost(7301)
            AddBareFile(host, "WF-1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""WF-1""}, ""Property"": [], ""Parcel"": [], ""BSInfo"": [], ""Bscorp"": [], ""TiCommit"": {}, ""TiOwner"": {}, ""TiLender"": {}}")
            ' Every row of the first property is unticked, leaving only the second property's rows
            ' ticked.
            Dim result = host.Job(Of DifferencesJob)().WfgAccepted(host.DataPath, "PROPSTREET1", "PROPCITY1", "PROPSTATE1", "PROPZIP1", "UNITNO1", "PROPCOUNTY1")
            Assert.Equal("", result(4))
            Assert.Equal("COMMITNO=>WFG-1;EFFECTIVEDATE=>05/01/2024 12:00 AM;PROPSTREET1=>1 Main St;PROPCITY1=>;PROPSTATE1=>;PROPZIP1=>;UNITNO1=>;PROPCOUNTY1=>;" &
                         "PROPSTREET2=>2 Oak Ave;PROPCITY2=>;PROPSTATE2=>;PROPZIP2=>;UNITNO2=>;PROPCOUNTY2=>", result(0))
            ' Every row of the first property is declined, so a blank property is added before the second.
            Assert.Equal({",2 Oak Ave", "WFG-1"}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub JalrovioAcceptOfTheLenderInsuredRowLeavesTheAttachmentTextOnce()
        Using host As New PartnerFormHost(7655)
            AddBareFile(host, "JL-1", "{""CCMaster"": {""CCMasterID"": 1, ""ClientID"": 1, ""FILENO"": ""JL-1"", ""TITLEVEST"": """", ""LENDINSURE"": ""First Bank"", ""LENDATTACH"": "" ISAOA""}," &
                        """Property"": [], ""Parcel"": [], ""BSInfo"": [], ""Bscorp"": [], ""TiCommit"": {}, ""TiOwner"": {}, ""TiLender"": {}}")
            Dim result = host.Job(Of DifferencesJob)().JalsaLorAccepted(host.DataPath,
                "<Document><DataFields><DataField><Code>1NLMTGCLA</Code><Name>Lender</Name><Value>Second Bank ISAOA</Value></DataField></DataFields><Phrases/></Document>")
            ' The seeded insured text and the attachment text, which starts with a space, join to
            ' form the row's current value.
            Assert.Equal({"1NLMTGCLA=First Bank ISAOA>Second Bank ISAOA", "True", ""}, {result(0), result(3), result(4)})
            ' The row compares the insured and attachment texts joined: the accepted value takes the place of both.
            Assert.Equal({"Second Bank ISAOA", ""}, result.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub WfgListsALoanAmountWithItsCents()
        Using host As New PartnerFormHost(7317)
            AddFile(host, "WF-1")
            ' The loan amount 250000.55 keeps its cents in the row, against the seeded 100,000.00.
            Assert.Contains("LOANAMOUNT=100,000.00>250,000.55", host.Job(Of DifferencesJob)().WfgRows(host.DataPath, 250000.55D))
        End Using
    End Sub

    <Fact>
    Public Sub OldRepublicWithNoResponseSaysSoOrComparesTheImportedReply()
        Using host As New PartnerFormHost(7653)
            Dim result = host.Job(Of DifferencesJob)().OldRepublicWithoutResponse(host.DataPath)
            ' The message box text, then the caption of the form that opens as the dialog closes
            ' itself.
            Assert.Equal({"No response has been received.", "View Documents"}, result)
            ' The file is seeded only now; the first call compares nothing, so it needs no file.
            AddFile(host, "OR-1")
            ' An imported reply comes with no response.
            result = host.Job(Of DifferencesJob)().OldRepublicImported(host.DataPath, "<Order><SalesPrice>300000</SalesPrice></Order>")
            ' The documents form opens even on Accept, so its caption is the one message; the
            ' accepted price is written as 300000.
            Assert.Equal({"SALESPRICE=.00>300,000.00", "0", "1", "True", "View Documents", "300000"}, result)
        End Using
    End Sub

    <Fact>
    Public Sub InvestorsCancelClosesWritingNothing()
        Using host As New PartnerFormHost(5251)
            AddFile(host, "IT-1")
            Dim result = host.Job(Of DifferencesJob)().Investors(host.DataPath, InvestorsReply, "uxCancel")
            ' Cancel still disposes the form.
            Assert.Equal("True", result(3))
            ' No commitment, owner's or parcel data appears, and the vesting keeps its seeded
            ' value.
            Assert.Equal({"Old Vesting", Nothing, Nothing, Nothing, Nothing, Nothing, ""}, result.Skip(5))
        End Using
    End Sub

End Class
