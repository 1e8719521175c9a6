''' <summary>
''' Routes and templates the suite's own callers reach from their start: DocuSign's envelope (ccData.ShowDocuSign
''' as 009's file screen calls it), the postal address check (ccData.ValidateAddress), the buyer sheet's
''' accept (ccData.GetBuyerSeller) and NTS's order form (the lien gateway), the last two with the templates
''' of data/Templates put into their own Azurite as the README says.
''' </summary>
<Collection("Forms")>
Public Class SigningAddressTemplatesTests

    ''' <summary>
    ''' The folder is one level above the test assembly's folder, in data/Templates. The buyer-sheet
    ''' and lien-order tests upload their template files from here.
    ''' </summary>
    Private Shared ReadOnly Templates As String = Path.Combine(Path.GetDirectoryName(GetType(SigningAddressTemplatesTests).Assembly.Location), "..", "data", "Templates")

    <Fact>
    Public Sub DocuSignEnvelopeOfADocumentAndASignerIsCreatedListedAndItsCompletedPackageDownloaded()
        Using run As New GatewayRun("DS-1", "FL", "Pinellas", 5640)
            run.Put("files/7.json", "{ ""CCMaster"": { ""FILENO"": ""DS-1"", ""ClientID"": 1 } }")
            run.Put("docusignaccounts/1.json", "{ ""ClientID"": 1, ""AccountID"": ""A-100"", ""AccountName"": ""Sample Title"" }")
            ' The envelope's documents are taken from the file's folder under the company's
            ' DATA/ARCHIVE DOCUMENTS. The text file written here appears in the order record as
            ' Deed.pdf.
            Directory.CreateDirectory(run.Company & "DATA/ARCHIVE DOCUMENTS/DS-1")
            File.WriteAllText(run.Company & "DATA/ARCHIVE DOCUMENTS/DS-1/Deed.txt", "Warranty deed")

            ' The first btnCreateOrder comes before any document or signer is added and yields the
            ' message asserted first. The second comes after one of each and creates the order.
            Dim noted = run.Show("ShowDocuSign", "DS-1", "DocuSign|press|btnCreateOrder",
                "DocuSign|press|btnAddDocument", "DocuSignDocsAndsigners|tick|uxAttachDocumentsGridView|0|Selected", "DocuSignDocsAndsigners|press|RadButton1",
                "DocuSign|rows|uxSelDocuments|1|Order", "DocuSign|press|btnAddSigner", "DocuSignDocsAndsigners|set|uxName|Ann Buyer", "DocuSignDocsAndsigners|set|uxEmail|ann.buyer@example.com",
                "DocuSignDocsAndsigners|press|RadButton1", "DocuSignDocsAndsigners|press|uxDone",
                "DocuSign|rows|uxSigners|1|RecipientId,Name", "DocuSign|press|btnCreateOrder", "DocuSign|rows|uxOrdersGrid|1|OrderNumber,OrderStatus", "DocuSign|close")

            ' Entries follow the steps that report something: the rejected create's message, the
            ' one selected document, the signer row, the sent order, and the result when the form
            ' closes.
            Assert.Equal({"message: An envelope needs at least one document and one signer.", "row: 1", "row: 1 Ann Buyer", "row: DS-1 Sent", "result: "}, noted)
            Dim order = run.Records("remotesignings").Single()
            Assert.Equal({"DocuSign", "A-100", "Ann Buyer"}, {order("Partner").ToString(), order("AccountID").ToString(), order("Signers")(0)("Name").ToString()})
            Assert.Equal("Deed.pdf", order("Documents")(0)("Name").ToString())

            ' Once DocuSign has completed it, its package downloads under the order's id and the document's name.
            Dim stored = Directory.GetFiles(run.Store & "/remotesignings").Single()
            ' Rewriting the stored order's status from "Sent" to "Completed" in place makes the
            ' next opening of the screen treat it as completed. The completed-documents cell can
            ' then be used.
            File.WriteAllText(stored, File.ReadAllText(stored).Replace("""Sent""", """Completed"""))
            noted = run.Show("ShowDocuSign", "DS-1", "DocuSign|cell|uxOrdersGrid|0|CompletedDocs", "JalsaLorDocuments|tick|uxTitleSearchDocumentsGridView|0|Select",
                "JalsaLorDocuments|press|uxDownload", "DocuSign|close")
            Assert.Contains("message: 1 documents have been downloaded.", noted)
            ' The downloaded package is named after the file number and the document,
            ' DS-1_Deed.pdf, and starts with the PDF signature.
            Assert.StartsWith("%PDF", File.ReadAllText(run.Company & "DATA/ARCHIVE DOCUMENTS/DS-1/DS-1_Deed.pdf"))
        End Using
    End Sub

    ''' <summary>Runs ccData.ValidateAddress as a caller does, in the domain pointed at the stand-in; a message box is closed.</summary>
    Public Class AddressJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Each inner array holds address, address2, city, state and zip, in that order. Answering
        ''' wraps the call so a message box it raises is closed.
        ''' </summary>
        Public Function Run(addresses As String()()) As String()
            Dim noted As New List(Of String)
            For Each a In addresses
                Dim changed As Boolean
                Dim found As welteTix.Address = Nothing
                Answering(Sub() found = New welteTix.ccData().ValidateAddress(a(0), a(1), a(2), a(3), a(4), changed))
                ' A Nothing result is recorded as "none"; any other result is recorded as its five
                ' fields joined by bars, plus the changed flag.
                noted.Add(If(found Is Nothing, "none", $"{found.address}|{found.address2}|{found.city}|{found.state}|{found.zip} changed: {changed}"))
            Next
            Return noted.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub AddressComesBackInPostalFormAndUnchangedWhenItWasAlready()
        Using backEnd As New BackEndStandIn(5642)
            ' In the first address, "12 main street", "apt. 4" and zip 33755-1234 become 12 MAIN
            ' ST, APT 4 and 33755, with changed True. The second is already in that form, so
            ' changed is False. The third has a street only and comes back as "none".
            Dim noted = backEnd.Job(Of AddressJob)().Run({({"12 main street", "apt. 4", "clearwater", "fl", "33755-1234"}),
                                                         ({"12 MAIN ST", "", "CLEARWATER", "FL", "33755"}), ({"12 Main St", "", "", "", ""})})
            Assert.Equal({"12 MAIN ST|APT 4|CLEARWATER|FL|33755 changed: True", "12 MAIN ST||CLEARWATER|FL|33755 changed: False", "none"}, noted)
        End Using
    End Sub

    <Fact>
    Public Sub AcceptedBuyerSheetWritesItsPdfFromTheTemplateAndIsProcessed()
        ' The blob port is passed to GatewayRun, so the run's company reaches this Azurite
        ' instance for the template.
        Using blobs As New Azurite(5643), run As New GatewayRun("BS-1", "FL", "Pinellas", 5644, blobs.Port)
            blobs.Upload("Templates/BuyerInformationSheet.docx", Path.Combine(Templates, "BuyerInformationSheet.docx"))
            run.Put("files/7.json", "{ ""CCMaster"": { ""FILENO"": ""BS-1"", ""ClientID"": 1 } }")
            ' The sheet is tied to the file by CCMasterID 7, the id of files/7.json, whose FILENO
            ' is BS-1; both records carry ClientID 1.
            run.Put("buyersellersheets/3.json", "{ ""id"": 3, ""ClientID"": 1, ""CCMasterID"": 7, ""PlayerType"": ""Buyer"", ""sortOrder"": 1, ""CreatedDateTime"": ""2024-05-01T10:00:00"", " &
                """PlayerFirstName"": ""Ann"", ""PlayerLastName"": ""Buyer"", ""PlayerCellPhone"": ""727-555-0101"", ""PlayerBuyerForwardState"": ""FL"", ""PropertyStreet"": ""12 Main St"" }")

            ' View opens the sheet's differences, uxSelectAll ticks every row, and uxAcceptChanges
            ' writes them; the only entry noted is the result when the form closes.
            Dim noted = run.Show("GetBuyerSeller", "BS-1", "BuyerSeller|cell|uxBuyerSellerGrid|0|View",
                "BuyerSellerDifferences|press|uxSelectAll", "BuyerSellerDifferences|press|uxAcceptChanges", "BuyerSeller|close")

            Assert.Equal({"result: "}, noted)
            Assert.True(CBool(run.Records("buyersellersheets").Single()("Processed")))
            Dim pdf = Directory.GetFiles(run.Company & "DATA/ARCHIVE DOCUMENTS/BS-1", "BuyerInfo_*.pdf").Single()
            Assert.StartsWith("%PDF", File.ReadAllText(pdf))
            ' The ticked phone is stored as the grid shows it, and the state as the two-letter code the field holds.
            Dim engine As New CALMENO.DAL.DBF.DbRoutines
            engine.InitializeCodebase(run.DataPath)
            Dim buyer = New welteTix.BsInfoDAL(run.DataPath, engine).GetRecord("BS-1", "B", 1)
            engine.FinishCodebase()
            ' The cell phone 727-555-0101 comes back as (727) 555-0101 with type Cell, and the
            ' state as FL.
            Assert.Equal({"(727) 555-0101", "Cell", "FL"}, {buyer.BSPHONE3.Trim(), buyer.BSPHONE3TY.Trim(), buyer.BSSTATE.Trim()})
        End Using
    End Sub

    ''' <summary>
    ''' An NTS lien order on file fileNo, as MainForm starts it (extra steps before the submit), with the
    ''' order form template stored and the company mailing through a catcher on port.
    ''' </summary>
    Private Shared Sub NtsOrder(fileNo As String, port As Integer, steps As String(), check As Action(Of MailCatcher, GatewayRun, String()))
        ' Each order takes three ports: the mail catcher on port, Azurite on port + 1 and
        ' GatewayRun on port + 2. For example, 5645 gives 5646 and 5647.
        Dim mail As New MailCatcher(port)
        Using blobs As New Azurite(port + 1), run As New GatewayRun(fileNo, "FL", "Pinellas", port + 2, blobs.Port)
            ' The blob path's first two segments, 591 and -1000, match the ClientID and CCMasterId
            ' of the documents record put next.
            blobs.Upload("591/-1000/NTS - Lien Search Order Form.pdf", Path.Combine(Templates, "NTS - Lien Search Order Form.pdf"))
            run.Put("documents/1.json", "{ ""DocumentID"": 1, ""ClientID"": 591, ""CCMasterId"": -1000, ""DocumentName"": ""NTS - Lien Search Order Form.pdf"" }")
            ' The gatewaypartners record offers the partner for liens in FL. The partnerlists
            ' record supplies the address the order form is mailed to.
            run.Put("gatewaypartners/nts.json", "{ ""Section"": ""Lien"", ""ShortName"": ""NetworkTransactionSolutions"", ""States"": [""FL""] }")
            run.Put("partnerlists/nts.json", "{ ""Partner"": ""NetworkTransactionSolutions"", ""List"": ""EmailAddress"", ""Items"": ""orders@nts.example.com"" }")
            Dim options = run.Company & "OptionsEmail.xml"
            File.WriteAllText(options, File.ReadAllText(options).Replace("<SMTPServer />", "<SMTPServer>127.0.0.1</SMTPServer>").Replace("<SMTPPort>25<", $"<SMTPPort>{mail.Port}<"))

            ' The partner is chosen first, then the test's own steps run, and the submit always
            ' comes last.
            Dim noted = run.Start(1, fileNo, {"MainForm|partner|NetworkTransactionSolutions"}.Concat(steps).Concat({"LienSearchNTS|press|uxSubmitLienSearchButton"}).ToArray())
            check(mail, run, noted)
        End Using
    End Sub

    <Fact>
    Public Sub NtsOrderIsMailedWithItsTemplateFilledAndFiled()
        NtsOrder("NT-1", 5645, {"LienSearchNTS|set|uxNotes|Gate 12"},
                 Sub(mail, run, noted)
                     Assert.Equal({"result: **SUCCESS**"}, noted)
                     ' Received is a task that completes when mail arrives; the test waits up to
                     ' 30 seconds for it.
                     Assert.True(mail.Received.Wait(30000))
                     Assert.Contains("orders@nts.example.com", mail.Received.Result)
                     Assert.Contains("NT-1.pdf", mail.Received.Result)
                     Dim order = run.Records("liensearches").Single()
                     Assert.Equal({"NetworkTransactionSolutions", "In Process"}, {order("Partner").ToString(), order("OrderStatus").ToString()})
                     ' The filled form is saved under the file's Downloads folder and read as
                     ' text, so the notes typed (Gate 12) and the property street must appear in
                     ' it.
                     Dim filled = File.ReadAllText(run.Company & "DATA/ARCHIVE DOCUMENTS/NT-1/Downloads/NT-1.pdf")
                     Assert.Contains("Gate 12", filled)
                     Assert.Contains("12 Main St", filled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub NtsOrderForAFileNumberWithASlashIsFiledUnderItsValidNameAndMailed()
        NtsOrder("NT/2", 6440, {},
                 Sub(mail, run, noted)
                     Assert.Equal({"result: **SUCCESS**"}, noted)
                     Assert.True(mail.Received.Wait(30000))
                     ' The slash in NT/2 becomes "!" in both the attachment name and the folder
                     ' name, giving NT!2.pdf under NT!2/Downloads.
                     Assert.Contains("NT!2.pdf", mail.Received.Result)
                     Assert.Equal("In Process", run.Records("liensearches").Single()("OrderStatus").ToString())
                     Assert.True(File.Exists(run.Company & "DATA/ARCHIVE DOCUMENTS/NT!2/Downloads/NT!2.pdf"))
                 End Sub)
    End Sub

End Class
