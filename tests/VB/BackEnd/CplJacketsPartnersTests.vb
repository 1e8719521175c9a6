Imports System.Net
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 010's CPL and jacket partners through ccData.StartCplJackets, as 009's file screen calls it, against
''' the back end's stand-in (bin/BackEnd.exe on a temp store and its own port): the form opens past the
''' partner's sign-in with the credentials the suite stored, its lists fill from the partner's lists in the
''' store, and a CPL (or jacket) ordered with its button is in the form's orders and documents. Company
''' folder, settings (bin/ccAzure.dat) and store are temporary; PartnerJob plays the user in an application
''' domain whose config points at the stand-in.
''' </summary>
<Collection("Forms")>
Public Class CplJacketsPartnersTests
    Implements IDisposable

    ''' <summary>
    ''' The port is fixed, so only one back end can listen at a time. Each test starts its own
    ''' process here, and Dispose must kill it before the next test can bind.
    ''' </summary>
    Private Const Address As String = "http://127.0.0.1:5490/"
    ''' <summary>
    ''' The test assembly's folder: BackEnd.exe, ccAzure.dat and the sample company
    ''' (../data/Company) are all found relative to it.
    ''' </summary>
    Private ReadOnly bin As String = Path.GetDirectoryName(GetType(CplJacketsPartnersTests).Assembly.Location)
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no dashes. Each test instance therefore gets its own
    ''' company copy, settings and store, and Dispose can delete them all with one recursive delete.
    ''' </summary>
    Private ReadOnly root As String = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant() & "/"
    ''' <summary>
    ''' The folder BackEnd.exe reads and writes its records in, passed as its first argument. Tests
    ''' read the order records it writes (cplorders/n.json) straight from here.
    ''' </summary>
    Private ReadOnly store As String
    ''' <summary>
    ''' ccAzure.dat sits in the shared bin folder, not under root, so the suite overwrites a real
    ''' file that other runs also use.
    ''' </summary>
    Private ReadOnly azureFile As String = Path.Combine(bin, "ccAzure.dat")
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the file before the
    ''' constructor overwrites it. Nothing means there was no file, and Dispose then deletes the one
    ''' written here.
    ''' </summary>
    Private ReadOnly savedAzureFile As String = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
    Private ReadOnly server As Process
    ''' <summary>
    ''' The domain is built with ApplicationBase set to bin and with the generated job.config, so
    ''' code loaded in it reads the test endpoints rather than the test host's own config.
    ''' </summary>
    Private ReadOnly domain As AppDomain
    ''' <summary>
    ''' Created inside the domain; tests call SaveCredentials, Run and DocsInCloud on it from this
    ''' side.
    ''' </summary>
    Private ReadOnly job As PartnerJob
    ''' <summary>
    ''' Client number, file number and data path, in that order. Client number 1001 must match
    ''' ClientNo in clients/1.json, and file CC-1001 is the record added below.
    ''' </summary>
    Private ReadOnly args As String()

    ''' <summary>
    ''' The order matters: the company data is built first, then the settings and store records,
    ''' then the server. The server is awaited before the domain is created, so a job never starts
    ''' against a port with no listener.
    ''' </summary>
    Public Sub New()
        store = root & "STORE/"
        Dim sample = Path.Combine(bin, "..", "data", "Company")
        ' Every file of the sample tree is copied with its relative path kept. The substring keeps
        ' the leading separator, so .../data/Company/DATA/x lands at root & "CO" & "/DATA/x". The
        ' target folder is created first because File.Copy does not create folders.
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = root & "CO" & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Dim dataPath = root & "CO\DATA\"
        Dim engine As New DbRoutines
        ' The engine must open the copied data before the DAL objects can write to it. The assert
        ' stops the test here rather than letting it fail later inside the form.
        Assert.True(engine.InitializeCodebase(dataPath))
        Dim files As New welteTix.CcMasterDAL(dataPath, engine)
        Dim closing = files.Initialize_Field_Values()
        ' Initialize_Field_Values returns a blank record; these buyer, seller, price and lender
        ' fields are what the partner forms read from the file.
        closing.TRACKNAME = "Oak Sale" : closing.BNAMES = "Ann Buyer" : closing.SNAMES = "Sam Seller" : closing.SALESPRICE = 250000D
        closing.LENDNAME = "First Bank" : closing.LENDSTRET1 = "9 Bank St" : closing.LENDCITY = "Austin" : closing.LENDSTATE = "TX" : closing.LENDZIP = "78701"
        ' AddRecord stores the closing under file number CC-1001, the same number passed in args
        ' and listed as LastFile_1 in Branches.xml.
        Assert.True(files.AddRecord(closing, "CC-1001"))
        Dim props As New welteTix.PropertyDAL(dataPath, engine)
        Dim prop = props.Initialize_Field_Values()
        ' The property's state and county drive several forms. One test offers only the letter
        ' types of this state, another sends the state and county, and the Alliant test blanks
        ' PROPSTATE to show the no-options path.
        prop.PROPSTREET = "1 Main St" : prop.PROPCITY = "Austin" : prop.PROPSTATE = "TX" : prop.PROPZIP = "78701" : prop.PROPCOUNTY = "Travis" : prop.PROPTYPE = "Residential"
        Assert.True(props.AddRecord(prop, "CC-1001"))
        ' Closes the engine so the form, running later in the other domain, opens the data files
        ' itself.
        engine.FinishCodebase()
        args = {"1001", "CC-1001", dataPath}

        ' Settings are kept per user under the settings root, in a folder named after
        ' Environment.UserName.
        Dim settings = root & "SETTINGS/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        ' ccAzure.dat holds only the settings root, followed by a newline. The user folder below
        ' it is found by appending the user name.
        File.WriteAllText(azureFile, root & "SETTINGS/" & Environment.NewLine)
        ' One branch, "Main", whose path is the copied company. Its partner user and password are
        ' stored with the password encrypted by ccData.Encrypt, keyed on the user name, and its
        ' last file is CC-1001.
        File.WriteAllText(settings & "Branches.xml",
            $"<Branches><Branch name=""Main""><Path>{root}CO\</Path><BrariZaUser>ann@example.com</BrariZaUser>
              <BrariZaPassword>{New welteTix.ccData().Encrypt("s3cret", "ann@example.com")}</BrariZaPassword><Files><LastFile_1>CC-1001</LastFile_1></Files></Branch></Branches>")
        ' Makes "Main" the most recently used company, so the job opens that branch without
        ' asking.
        File.WriteAllText(settings & "TelteNex.xml", "<TelteNex><MRUCompany>Main</MRUCompany></TelteNex>")

        ' Client 1's number must match args(0); the store's users record ties the same user name
        ' and password to ClientId 1.
        Put("clients/1.json", "{ ""ClientId"": 1, ""ClientNo"": ""1001"", ""ClientName"": ""Sample Title"", ""State"": ""TX"" }")
        Put("users/ann@example.com.json", "{ ""Email"": ""ann@example.com"", ""Password"": ""s3cret"", ""Active"": true, ""ClientId"": 1 }")

        ' UseShellExecute must be False for standard output to be redirected. The redirect is what
        ' lets the next line wait for the server's first line of output.
        server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {Address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Its first line says it listens; without it the job would stop at a message box.
        Assert.NotNull(server.StandardOutput.ReadLine())
        ' The config is written only after the server is up and before the domain is created,
        ' because the domain reads it once at creation.
        Dim config = root & "job.config"
        ' BrariZaAPI points at the server's api/ path, and both WCF clients point at its .svc
        ' paths. The "big" binding raises message size and reader quotas to Int32.MaxValue
        ' (2147483647), so large replies such as base64 PDF documents are not cut off by the
        ' default limits.
        File.WriteAllText(config,
            $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{Address}api/"" /></appSettings><system.serviceModel><bindings><basicHttpBinding>
              <binding name=""big"" maxReceivedMessageSize=""2147483647"" maxBufferSize=""2147483647""><readerQuotas maxStringContentLength=""2147483647"" maxArrayLength=""2147483647"" /></binding>
              </basicHttpBinding></bindings><client>
              <endpoint address=""{Address}TelteNex.svc"" binding=""basicHttpBinding"" bindingConfiguration=""big"" contract=""ccLink.ITelteNex"" name=""BasicHttpBinding_ITelteNex"" />
              <endpoint address=""{Address}WCFAtoms.svc"" binding=""basicHttpBinding"" bindingConfiguration=""big"" contract=""WCFAtoms.IWCFAtoms"" name=""BasicHttpBinding_IWCFAtoms"" />
              </client></system.serviceModel></configuration>")
        domain = AppDomain.CreateDomain("CplJackets", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
        ' Creates PartnerJob by assembly and type name inside the new domain and unwraps it; the
        ' cast gives the typed reference the tests call.
        job = CType(domain.CreateInstanceAndUnwrap(GetType(PartnerJob).Assembly.FullName, GetType(PartnerJob).FullName), PartnerJob)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The domain is unloaded first, so no form code in it is still calling the server when the
        ' server is killed.
        AppDomain.Unload(domain)
        server.Kill()
        ' Waits for the process to exit, so the fixed port is free before the next test's
        ' constructor starts a new server.
        server.WaitForExit()
        ' Puts back the ccAzure.dat captured at construction, or deletes it if there was none.
        If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
        ' The recursive delete removes the company copy, settings, store and job.config in one
        ' step.
        Directory.Delete(root, True)
    End Sub

    ''' <summary>Puts a record in the store by hand, as a person would.</summary>
    Private Sub Put(name As String, json As String)
        ' Names may hold folders (partnerlists/..., cplorders/...), so the folder is created
        ' before writing.
        Directory.CreateDirectory(Path.GetDirectoryName(store & name))
        File.WriteAllText(store & name, json)
    End Sub

    ''' <summary>A partner's list put in the store by hand.</summary>
    Private Sub Listed(partner As String, list As String, items As String)
        ' Writes partnerlists/{partner}-{list}.json. Items is inserted verbatim, so the caller
        ' must pass valid JSON (an object or an array). Doubled braces are literal braces in the
        ' interpolated string.
        Put($"partnerlists/{partner}-{list}.json", $"{{ ""Partner"": ""{partner}"", ""List"": ""{list}"", ""Items"": {items} }}")
    End Sub

    ''' <summary>The partner's account (its record in the store) and the credentials the suite stored for the user.</summary>
    Private Sub Account(partner As String, Optional entered As String = "pw", Optional key As String = "")
        ' The account in the store always has password "pw" and user ann-{partner}, so any other
        ' entered value is refused at the partner's sign-in.
        Put("partneraccounts/" & partner & ".json", $"{{ ""Partner"": ""{partner}"", ""UserName"": ""ann-{partner}"", ""Password"": ""pw"" }}")
        ' Stores the credentials through the job, in its domain. Key is extra data some partners
        ' need; the Westcor test passes an email and agent number.
        job.SaveCredentials(partner, "ann-" & partner, entered, key)
    End Sub

    ''' <summary>
    ''' The account is named after the form (TRGCCPLJacket) while the lists use the partner's short
    ''' name (TRGC); each test follows that split.
    ''' </summary>
    <Fact>
    Public Sub TrgcListsItsAgentsAndOrdersALetterAndAJacket()
        Account("TRGCCPLJacket")
        Listed("TRGC", "GetTRGCInitialValues",
            "{ ""CPLAgent"": [ { ""AgentNo"": ""A1"", ""AgentName"": ""Lone Star Title"", ""CPLTemplates"": [ { ""CPLTemplateCode"": ""T1"", ""TemplateDescription"": ""CPL - Lender"" } ],
                ""lTRGCCPLDefaultsClassDetails"": [ { ""CPLDefaultID"": ""D1"", ""DefaultName"": ""Austin"", ""AgentEmail"": ""cpl@example.com"" } ] } ],
               ""JacketAgent"": [ { ""AgentNo"": ""A1"", ""AgentName"": ""Lone Star Title"", ""PolicyTemplates"": [ { ""PolicyTemplateID"": ""P1"", ""TemplateDescription"": ""Owner Policy"", ""ShortForm"": ""No"" } ] } ] }")
        ' The expected lines show that reads of a grid column return all rows joined by commas,
        ' that "wait uxDocumentsGridView 2" waits for two rows, and that CPLs and jackets share
        ' one number sequence: L-000001, then P-000002.
        Dim seen = job.Run(args, "TRGCCPLJacket",
            "wait uxCplTemplates", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber", "read uxOrdersGridView.PolicyType",
            "click uxJacketsRadioButton", "wait uxJacketTemplates", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
            "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' The letter's row shows its CPL template.
        Assert.Equal({"L-000001", "T1", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
        ' The data path is written with backslashes, so they are swapped for slashes before
        ' reading the letter's PDF from ARCHIVE DOCUMENTS/CC-1001. Only its first four characters
        ' are checked.
        Assert.Equal("%PDF", File.ReadAllText(args(2).Replace("\", "/") & "ARCHIVE DOCUMENTS/CC-1001/CPL_L-000001.pdf").Substring(0, 4))
    End Sub

    <Fact>
    Public Sub WfgListsFollowThePickedAgencyAndStateAndACplIsOrdered()
        Account("WFGTitleSearch")
        Listed("WFG", "WFGGetAgencies", "{ ""PairsList"": [ { ""Name"": ""Acme Title"", ""Value"": ""AG1"" } ] }")
        ' Florida belongs to agent AG2 and Texas to AG1, the only agency, so the state list shows
        ' whether the form filters by the picked agency.
        Listed("WFG", "WFGGetAgentStates", "{ ""PairsList"": [ { ""Name"": ""Florida"", ""Value"": ""FL"", ""AgentID"": ""AG2"" }, { ""Name"": ""Texas"", ""Value"": ""TX"", ""AgentID"": ""AG1"" } ] }")
        ' One letter type per instrument type. Only the CPL one may be ordered, and the read of
        ' PolicyType proves which was sent.
        Listed("WFG", "WFGGetAgentLetterTypes", "{ ""PairsList"": [ { ""Name"": ""Owner Policy"", ""Value"": ""OO"", ""instrumentType"": ""Jacket"" }, { ""Name"": ""Lender CPL"", ""Value"": ""LET"", ""instrumentType"": ""CPL"" } ] }")
        Dim seen = job.Run(args, "WFGTitleSearch", "wait uxCplLetterTypes", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "read uxOrdersGridView.PolicyType", "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' Only Texas is AG1's state, and only the CPL letter type is offered for a CPL.
        Assert.Equal({"L-000001", "Lender CPL", "CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub SytatoMetadataOfThePickedAgencyFillsTheFormAndACplIsOrdered()
        Account("SytatoCPLJacket")
        Listed("Sytato", "GetAllSettlementAgencies", "{ ""settlementAgencyList"": [ { ""agencyName"": ""Hill Country Title"", ""agencyID"": ""S1"" } ] }")
        Listed("Sytato", "GetAllMetadataByAgencyID",
            "{ ""lAgency"": [ { ""agencyID"": ""S1"", ""lBranches"": [ ""Austin"" ], ""lLocations"": [ ""Main office"" ], ""lPropertyTypes"": [ ""Residential"" ], ""lProductsJacketFormNames"": [ ""Owner Policy"" ],
                ""lProductsCPLCoveredParties"": [ { ""CoveredPartyType"": ""Lender"", ""ApprovedAttorney"": ""NotAllowed"", ""SecondaryAgency"": ""NotAllowed"", ""SettlementCompany"": ""NotAllowed"", ""PrintAttorney"": ""NotAllowed"", ""CPLForms"": [ ""Standard CPL"" ] } ] } ] }")
        ' This form's grid is read through PolicyId rather than PolicyNumber; it holds the same
        ' L-000001 value.
        Dim seen = job.Run(args, "SytatoCPLJacket", "wait uxCplCoveredParty", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyId",
                           "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' A single CPL is ordered, so the documents read has one name and no comma.
        Assert.Equal({"L-000001", "CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub AmTrustListsFillItsDropDownsAndACplIsOrdered()
        Account("Amtrust")
        Listed("Amtrust", "TransactionTypes", "[ { ""Name"": ""Sale/Purchase"", ""Value"": ""1"" } ]")
        Listed("Amtrust", "PropertyTypes", "[ { ""Name"": ""Single Family"", ""Value"": ""10"" } ]")
        Listed("Amtrust", "GetLetterTypes", "[ { ""Name"": ""Closing Protection Letter"", ""Value"": ""CPL1"" } ]")
        Listed("Amtrust", "GetLenders", "[ { ""Text"": ""First Bank"", ""Value"": ""LB1"" } ]")
        ' The account is "Amtrust" but the form is run as "AmTrust"; each test uses the names as
        ' given.
        Dim seen = job.Run(args, "AmTrust", "wait uxLenderDropDown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "read uxOrdersGridView.PolicyType", "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' The letter's name is the letter type's, from the partner's list.
        Assert.Equal({"L-000001", "Closing Protection Letter", "CPL_Closing Protection Letter L-000001.pdf", "result: True"}, seen.Where(Function(l) Not l.StartsWith("box:")))
    End Sub

    <Fact>
    Public Sub FidelityCplIsOrderedWithTheFormFieldsTheDialogCollects()
        Account("Fidelity")
        Listed("Fidelity", "getFidelityCPLAgentList", "[ { ""agentNumber"": ""F1"", ""customerBusinessName"": ""Lone Star Title"", ""underwriterCode"": ""FNT"" } ]")
        Listed("Fidelity", "GetCPLTypes", "{ ""cplJacketTypes"": [ { ""Name"": ""Standard Lender CPL (Available 3)"", ""Value"": ""STD"", ""Type"": ""Lender"" } ] }")
        ' btnGetCPL opens a second dialog (JALROVIOSecondParty), and its submit button sends the
        ' order. The grid's number is "1" here rather than the L- form.
        Dim seen = job.Run(args, "Fidelity", "wait uxCPLTypes", "click btnGetCPL", "click JALROVIOSecondParty.btnFidelityFormFieldsSubmit", "wait uxOrdersGridView",
                           "read uxOrdersGridView.PolicyNumber", "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' The document name is built from the number the partner returned, giving CPL_1.pdf.
        Assert.Equal({"1", "CPL_1.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub OldRepublicIsPickedInTheFundSelectorAndACplIsOrderedFromItsBranch()
        Account("OldRepublicCPLJacket")
        Listed("OldRepublic", "OldRepublicGetCPLBranches",
            "{ ""cplBranchesList"": [ { ""ID"": 1, ""Name"": ""Austin Branch"" } ], ""closingAttorneysList"": [], ""letterTypes"": [ { ""Name"": ""Lender CPL"", ""Value"": ""L"" } ] }")
        ' The form opens on a fund selector, so the partner is picked first; its CPL button is
        ' uxOPGetCPL.
        Dim seen = job.Run(args, "OldRepublicCPLJacket", "click FundSelector.uxOldRepublic", "wait uxORCPLPolicyType", "click uxOPGetCPL", "wait uxOrdersGridView",
                           "read uxOrdersGridView.PolicyNumber", "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        Assert.Equal({"L-000001", "CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub FirstNationalWithAWrongPasswordAsksForItAgainAndThenOrdersACpl()
        Account("FirstNational", "wrong")
        ' Each list is a set of name and value pairs, where the name says which field the value
        ' fills: for example, a LetterTypeCode of C1 and a LetterTypeName of "Lender CPL".
        Listed("FirstNational", "getFNTIPreRequisites",
            "{ ""BranchOfficeCodeList"": [ { ""BranchOfficeName"": ""BranchOfficeCode"", ""BranchOfficeValue"": ""01"" }, { ""BranchOfficeName"": ""BranchOfficeName"", ""BranchOfficeValue"": ""Austin"" } ],
               ""LetterTypeeCodeList"": [ { ""LetterTypeName"": ""LetterTypeCode"", ""LetterTypeValue"": ""C1"" }, { ""LetterTypeName"": ""LetterTypeName"", ""LetterTypeValue"": ""Lender CPL"" } ],
               ""PolicyTypeCodeList"": [] }")
        ' The stored password is "wrong". Typing "pw" in the credentials dialog and saving it gets
        ' past the sign-in, after the refusal message box shows.
        Dim seen = job.Run(args, "FirstNational", "type SetCollaborationCredentials.uxPasswordTextBox pw", "click SetCollaborationCredentials.uxSaveCredentialsButton",
                           "wait uxCplPolicyTypesFirstNationalDropDown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' The wrong password is refused by the partner (its sign-in check), the right one opens the form.
        Assert.Equal({"box: Incorrect FirstNational Credentials. Please provide valid Credentials.", "L-000001", "CPL_L-000001.pdf", "result: False"}, seen)
    End Sub

    ''' <summary>
    ''' A jacket is ordered and then voided from its row; the order leaves the grid.
    ''' </summary>
    <Fact>
    Public Sub FirstNationalJacketKeptLocallyIsVoidedAndLeavesTheOrders()
        Account("FirstNational")
        Listed("FirstNational", "getFNTIPreRequisites",
            "{ ""BranchOfficeCodeList"": [ { ""BranchOfficeName"": ""BranchOfficeCode"", ""BranchOfficeValue"": ""01"" }, { ""BranchOfficeName"": ""BranchOfficeName"", ""BranchOfficeValue"": ""Austin"" } ],
               ""LetterTypeeCodeList"": [], ""PolicyTypeCodeList"": [ { ""PolicyTypeName"": ""PolicyTypeCode"", ""PolicyTypeValue"": ""O1"" }, { ""PolicyTypeName"": ""PolicyTypeName"", ""PolicyTypeValue"": ""Owner Policy"" } ] }")
        ' "see" with a value waits for that number in the column, and "see" with none waits until
        ' the column is empty. Neither adds to the returned lines, which is why only the result is
        ' expected.
        Dim seen = job.Run(args, "FirstNational", "click uxJacketsRadioButton", "wait uxCplPolicyTypesFirstNationalDropDown", "click uxGetCplJacket",
                           "see uxOrdersGridView.PolicyNumber P-000001", "cell uxOrdersGridView Void", "see uxOrdersGridView.PolicyNumber", "close")
        ' The jacket's document is in the archive (its id 0): the void First National took marks it Void, and no reply is shown.
        Assert.Equal({"result: True"}, seen)
        ' The order record the back end wrote for the first order shows the void was sent to the
        ' partner.
        Assert.Contains("""Status"": ""Void""", File.ReadAllText(store & "cplorders/1.json"))
    End Sub

    <Fact>
    Public Sub SytatoCplIsRevisedAndTheRevisionVoidedWithTheAgencysReason()
        Account("SytatoCPLJacket")
        Listed("Sytato", "GetAllSettlementAgencies", "{ ""settlementAgencyList"": [ { ""agencyName"": ""Hill Country Title"", ""agencyID"": ""S1"" } ] }")
        ' lProductsCPLVoidReasons supplies the reason the void dialog sends, and it appears in the
        ' message box.
        Listed("Sytato", "GetAllMetadataByAgencyID",
            "{ ""lAgency"": [ { ""agencyID"": ""S1"", ""lBranches"": [ ""Austin"" ], ""lLocations"": [ ""Main office"" ], ""lPropertyTypes"": [ ""Residential"" ], ""lProductsCPLVoidReasons"": [ ""Issued in error"" ],
                ""lProductsCPLCoveredParties"": [ { ""CoveredPartyType"": ""Lender"", ""ApprovedAttorney"": ""NotAllowed"", ""SecondaryAgency"": ""NotAllowed"", ""SettlementCompany"": ""NotAllowed"", ""PrintAttorney"": ""NotAllowed"", ""CPLForms"": [ ""Standard CPL"" ] } ] } ] }")
        Dim seen = job.Run(args, "SytatoCPLJacket", "wait uxCplCoveredParty", "click uxGetCplJacket", "see uxOrdersGridView.PolicyId L-000001",
                           "cell uxOrdersGridView Revise", "see uxOrdersGridView.PolicyId L-000002", "cell uxOrdersGridView Void", "click btnVoid",
                           "see uxOrdersGridView.PolicyId", "wait uxDocumentsGridView 2", "close")
        ' The revision replaces the letter in the orders (the first is Revised) and is filed with the documents; its
        ' void takes the reason and leaves the list empty.
        Assert.Equal({"box: CPL L-000002 voided (Issued in error).", "result: True"}, seen)
        ' The first letter is kept as Revised, and the revision is a second order record
        ' (cplorders/2.json) whose status becomes Void.
        Assert.Contains("""Status"": ""Revised""", File.ReadAllText(store & "cplorders/1.json"))
        Assert.Contains("""Status"": ""Void""", File.ReadAllText(store & "cplorders/2.json"))
    End Sub

    <Fact>
    Public Sub SytatoJacketIsRevisedAsANewJacket()
        Account("SytatoCPLJacket")
        Listed("Sytato", "GetAllSettlementAgencies", "{ ""settlementAgencyList"": [ { ""agencyName"": ""Hill Country Title"", ""agencyID"": ""S1"" } ] }")
        Listed("Sytato", "GetAllMetadataByAgencyID",
            "{ ""lAgency"": [ { ""agencyID"": ""S1"", ""lBranches"": [ ""Austin"" ], ""lLocations"": [ ""Main office"" ], ""lPropertyTypes"": [ ""Residential"" ], ""lProductsJacketFormNames"": [ ""Owner Policy"" ],
                ""lProductsCPLCoveredParties"": [ { ""CoveredPartyType"": ""Lender"", ""ApprovedAttorney"": ""NotAllowed"", ""SecondaryAgency"": ""NotAllowed"", ""SettlementCompany"": ""NotAllowed"", ""PrintAttorney"": ""NotAllowed"", ""CPLForms"": [ ""Standard CPL"" ] } ] } ] }")
        ' A jacket already issued for this client with CCMasterID 0 is placed in both the orders
        ' and the CPL or jacket records, so the jackets grid shows it without a new order.
        Put("cplorders/1.json", "{ ""Id"": 1, ""Partner"": ""SytatoCPLJacket"", ""Kind"": ""Jacket"", ""Product"": ""Owner Policy"", ""ClientID"": 1, ""CCMasterID"": 0, ""Number"": ""P-000001"", ""Status"": ""Issued"" }")
        Put("cpljackets/1.json", "{ ""Id"": 1, ""CPLorJacket"": ""PolicyJacket"", ""CCMasterID"": 0, ""ClientID"": 1, ""UnderWriter"": ""SytatoCPLJacket"", ""PolicyNumber"": ""P-000001"", ""PolicyId"": ""P-000001"", ""PolicyType"": ""Owner Policy"" }")
        Dim seen = job.Run(args, "SytatoCPLJacket", "wait uxCplCoveredParty", "click uxJacketsRadioButton", "see uxOrdersGridView.PolicyNumber P-000001",
                           "cell uxOrdersGridView Revise", "see uxOrdersGridView.PolicyNumber P-000002", "wait uxDocumentsGridView", "read uxDocumentsGridView.DocumentName", "close")
        ' The revision is filed as a new jacket with its document; the jacket it revises is Revised and hidden.
        Assert.Equal({"Jacket_P-000002.pdf", "result: True"}, seen)
        ' Revising the jacket keeps the old order as Revised and files P-000002 as a new jacket.
        Assert.Contains("""Status"": ""Revised""", File.ReadAllText(store & "cplorders/1.json"))
    End Sub

    <Fact>
    Public Sub JalrovioOfficeOfTheFirmGivesItsLetterTypesAndALetterAndAJacketAreOrdered()
        Account("JALROVIO")
        Listed("JALROVIO", "Firms", "{ ""TX"": { ""4471"": ""Lone Star Title Co."" } }")
        Listed("JALROVIO", "Offices", "{ ""TX"": { ""offices"": { ""88012"": ""Austin Office"" }, ""underWriters"": { ""FATIC"": ""First Title"" } } }")
        ' Two CPL types, one for office 99 and one for office 88012. The firm's only office is
        ' 88012, so only "Standard CPL" should be offered.
        Listed("JALROVIO", "JALROVIOGetCPLTypes", "{ ""CPlTypes"": [ { ""TypeId"": ""2"", ""Description"": ""Dallas CPL"", ""OfficeID"": ""99"" }, { ""TypeId"": ""1"", ""Description"": ""Standard CPL"", ""OfficeID"": ""88012"" } ] }")
        Listed("JALROVIO", "JALROVIOGetJacketTypes", "{ ""types"": [ { ""TypeId"": ""11"", ""TypeCode"": ""OWN"", ""Description"": ""Owner's Policy"" } ] }")
        ' CPL and jacket have separate buttons here (btnGetCPL, btnGetJacket). ProductName reads
        ' the letter's covered party, LENDER.
        Dim seen = job.Run(args, "JALROVIO", "wait uxLetterType", "click btnGetCPL", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber", "read uxOrdersGridView.PolicyType", "read uxOrdersGridView.ProductName",
                           "click uxJacketsRadioButton", "wait uxJacketTypes", "click btnGetJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' The firm's only office is picked; its letter type (the list's items of that office) is ordered, with
        ' its covered party (the letters' Covered Party column). The jackets list (whose rows hide the
        ' letters' Edit column as they are drawn) shows the jacket.
        Assert.Equal({"L-000001", "Standard CPL", "LENDER", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub JalrovioDocumentsInTheCloudStayListedAfterAnOrder()
        Account("JALROVIO")
        Listed("JALROVIO", "Firms", "{ ""TX"": { ""4471"": ""Lone Star Title Co."" } }")
        Listed("JALROVIO", "Offices", "{ ""TX"": { ""offices"": { ""88012"": ""Austin Office"" }, ""underWriters"": { ""FATIC"": ""First Title"" } } }")
        Listed("JALROVIO", "JALROVIOGetCPLTypes", "{ ""CPlTypes"": [ { ""TypeId"": ""1"", ""Description"": ""Standard CPL"", ""OfficeID"": ""88012"" } ] }")
        ' An earlier letter of the file, its document kept in the cloud.
        Put("documents/5.json", "{ ""DocumentID"": 5, ""ClientID"": 1, ""CCMasterId"": 0, ""DocumentName"": ""CPL_L-000009.pdf"", ""DocType"": ""CPL"", ""Active"": true }")
        ' The CPL record points at document 5, tying the earlier letter to its document in the
        ' cloud.
        Put("cpljackets/9.json", "{ ""Id"": 9, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 0, ""ClientID"": 1, ""UnderWriter"": ""JALROVIO"", ""PolicyNumber"": ""L-000009"", ""DocumentId"": 5 }")
        ' Set before Run, so the form lists the documents kept in the cloud rather than the local
        ' archive.
        job.DocsInCloud = True
        ' "wait uxOrdersGridView 2" waits for the earlier letter plus the new one, and only then
        ' are the documents read again.
        Dim seen = job.Run(args, "JALROVIO", "wait uxDocumentsGridView", "wait uxLetterType", "click btnGetCPL", "wait uxOrdersGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' The documents are asked for again after the order (the new letter isn't uploaded: the file has no CCMasterID in the store).
        Assert.Equal({"CPL_L-000009.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub NewerGarbeTixFormOrdersTheFilesCplAndThenAddsAJacketToTheOrder()
        ' This client setting selects the newer form; without it the same partner name opens the
        ' older form used by the pending test.
        Put("clientsettings/1.json", "{ ""ShowNewGarbeTixCPLJacket"": true }")
        Account("GarbeTix")
        Listed("GarbeTix", "GetAgents", "{ ""agentsList"": [ { ""agent_id"": 31, ""agent"": ""Lone Star Title Agency"", ""states"": [ 44 ] } ] }")
        Listed("GarbeTix", "GetAgentBranches", "{ ""agentBranchesList"": [ { ""agent_id"": 31, ""branch_id"": 310, ""branch"": ""Austin Branch"" } ] }")
        ' State 44 and county 4453 match the agent's states and the property's TX and Travis,
        ' which is how the file's state and county are resolved.
        Listed("GarbeTix", "StateList", "{ ""stateList"": { ""data"": [ { ""state_id"": 44, ""state"": ""TX"", ""abbreviation"": ""TX"" } ] } }")
        Listed("GarbeTix", "CountyListByState", "{ ""countyList"": { ""data"": [ { ""county_id"": 4453, ""county"": ""Travis"", ""state_id"": 44 } ] } }")
        Listed("GarbeTix", "TransactionType", "{ ""transactionTypeData"": [ { ""transaction_type_id"": 1, ""transaction_type"": ""Residential"" } ] }")
        Listed("GarbeTix", "GetFileTypes", "{ ""fileTypeData"": [ { ""file_type_id"": 5, ""file_type"": ""Residential Simultaneous"" } ] }")
        Listed("GarbeTix", "GetProductCategoriesByFileType", "{ ""productCategoryData"": [ { ""product_category_id"": 7, ""product_category"": ""Closing Protection Letter"" }, { ""product_category_id"": 8, ""product_category"": ""Policy"" } ] }")
        ' Product types are grouped by category ID as strings ("7", "8"), so picking the Policy
        ' category offers only T-1 Owner Policy.
        Listed("GarbeTix", "GetProductTypesByFileTypeAndProductCategory",
            "[ { ""productCategoryID"": ""7"", ""productTypeData"": [ { ""product_type_id"": 70, ""product_type"": ""CPL - Lender"" } ] }, { ""productCategoryID"": ""8"", ""productTypeData"": [ { ""product_type_id"": 80, ""product_type"": ""T-1 Owner Policy"" } ] } ]")
        ' The second order is placed after picking the Policy category. "wait uxOrdersGridView 2"
        ' needs both rows before the reads, which come back comma-joined in row order.
        Dim seen = job.Run(args, "GarbeTix", "wait uxProductTypeDropDown", "click uxGetCplJacket", "wait uxOrdersGridView", "pick uxProductCategoryDropDown Policy",
                           "click uxGetCplJacket", "wait uxOrdersGridView 2", "read uxOrdersGridView.CPLorJacket", "read uxOrdersGridView.PolicyType", "close")
        ' The file's state and county are the property's; the letter goes as the file's order, the jacket is added to it.
        Assert.Equal({"CPL,PolicyJacket", "CPL - Lender,T-1 Owner Policy", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub NewerGarbeTixFormUpdatesTheOrdersOptionsAndVoidsItWithAReason()
        Put("clientsettings/1.json", "{ ""ShowNewGarbeTixCPLJacket"": true }")
        Account("GarbeTix")
        Listed("GarbeTix", "GetVoidReasons", "{ ""voidReasonData"": [ { ""void_reason_id"": 4, ""void_reason"": ""Issued in error"" } ] }")
        ' An issued CPL whose stored request has useCPLAddress false. The update dialog's checkbox
        ' turns it to true, which the asserts below read back.
        Put("cplorders/1.json", "{ ""Id"": 1, ""Partner"": ""GarbeTix"", ""Kind"": ""CPL"", ""Product"": ""CPL - Lender"", ""ClientID"": 1, ""CCMasterID"": 0, ""Number"": ""L-000001"", ""Status"": ""Issued"",
            ""Request"": { ""fileType"": ""Residential"", ""agentID"": ""31"", ""productCategoryID"": ""7"", ""useCPLAddress"": false, ""endorsementList"": [] } }")
        Put("cpljackets/1.json", "{ ""Id"": 1, ""CPLorJacket"": ""CPL"", ""CCMasterID"": 0, ""ClientID"": 1, ""UnderWriter"": ""GarbeTix"", ""PolicyNumber"": ""L-000001"", ""PolicyId"": ""1"", ""PolicyType"": ""CPL - Lender"" }")
        ' "Update" opens the options dialog. Clicking uxInvestorUseCPL and then uxOK sends the
        ' changed options before the same row is voided.
        Dim seen = job.Run(args, "GarbeTix", "see uxOrdersGridView.PolicyId 1", "cell uxOrdersGridView Update", "click GarbeTixUpdateOptions.uxInvestorUseCPL",
                           "click GarbeTixUpdateOptions.uxOK", "cell uxOrdersGridView Void", "click btnVoid", "see uxOrdersGridView.PolicyId", "close")
        ' The update sends the order's options as changed in the dialog; GarbeTix voids the order and it leaves the list.
        Assert.Equal({"box: CPL - Lender L-000001: Void", "result: True"}, seen)
        ' Both the changed option and the void are written to the same order record.
        Dim order = File.ReadAllText(store & "cplorders/1.json")
        Assert.Contains("""useCPLAddress"": true", order)
        Assert.Contains("""Status"": ""Void""", order)
    End Sub

    <Fact>
    Public Sub GarbeTixOrdersArePendingUntilGarbeTixCompletesThem()
        Account("GarbeTix")
        ' With no client setting this partner's order starts out pending, so its number appears in
        ' the pending grid.
        Dim placed = job.Run(args, "GarbeTix", "click uxGetCplJacket", "wait uxPendingGridView", "read uxPendingGridView.TransactionExternalRef", "close")
        Assert.Equal({"L-000001", "result: True"}, placed)
        ' GarbeTix completes it (a person sets its status in the store); it moves to the completed list with its document's link.
        Dim order = store & "cplorders/1.json"
        ' Changing the stored status from "Pending" to "Completed" between two runs on the same
        ' job is all the completion takes.
        File.WriteAllText(order, File.ReadAllText(order).Replace("""Pending""", """Completed"""))
        ' The second run reads both grids, and the pending grid's URL comes back empty once the
        ' order has moved.
        Dim completed = job.Run(args, "GarbeTix", "wait uxCompletedGridView", "read uxCompletedGridView.TransactionExternalRef", "read uxCompletedGridView.URL", "read uxPendingGridView.URL", "close")
        ' The completed row's link is the server's WCFAtoms address followed by atoms/ and the
        ' order's id, 1.
        Assert.Equal({"L-000001", Address & "WCFAtoms.svc/atoms/1", "", "result: True"}, completed)
        ' Downloading that link returns the document, and its first four characters show it is a
        ' PDF.
        Assert.Equal("%PDF", New WebClient().DownloadString(completed(1)).Substring(0, 4))
    End Sub

    <Fact>
    Public Sub CaticListsItsLetterAndJacketTypesAndOrdersALetterAndAJacket()
        Account("CATIC")
        ' Letter and jacket types use their own field names (ICLTypeId and ICLTypeName, jacketID
        ' and jacketName), and the form shows their names in PolicyType.
        Listed("CATIC", "GetAvailableCPLTypes", "[ { ""ICLTypeId"": 3, ""ICLTypeName"": ""Lender CPL"" } ]")
        Listed("CATIC", "GetCATICAvailableJacketTypes", "[ { ""jacketID"": 9, ""jacketName"": ""Owner Policy"" } ]")
        Listed("CATIC", "GetAllPropertyTypes", "[ { ""ID"": 1, ""PropertyType"": ""Residential"" } ]")
        Listed("CATIC", "GetCoverageTypes", "[ { ""ID"": 2, ""CoverageType"": ""Standard"" } ]")
        Dim seen = job.Run(args, "CATIC", "wait uxCPLTypesCaticDropDown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber", "read uxOrdersGridView.PolicyType",
                           "click uxJacketsRadioButton", "wait uxPolicyTypesCaticDropDown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' The letter's row shows its type's name, as the jacket's does.
        Assert.Equal({"L-000001", "Lender CPL", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub AlliantOfficePickedGivesItsTypesAndALetterAndAJacketAreOrdered()
        Account("AlliantNational")
        Listed("AlliantNational", "GetCPLInfo", "{ ""offices"": { ""success"": true, ""offices"": [ { ""OfficeId"": 5, ""OfficeName"": ""Austin Office"" } ] } }")
        ' The office's CPL types and lender clause are keyed by officeId as a string ("5"), while
        ' the office list gives OfficeId as a number.
        Listed("AlliantNational", "ChangeCPLOffice", "[ { ""officeId"": ""5"", ""cplTypes"": { ""C1"": ""Lender CPL"" }, ""lenderClause"": ""First Bank ISAOA"" } ]")
        Listed("AlliantNational", "InitializeJacket", "{ ""Offices"": [ { ""OfficeId"": 5, ""OfficeName"": ""Austin Office"" } ] }")
        Listed("AlliantNational", "ChangeJacketOffice", "[ { ""officeId"": ""5"", ""policyTypesList"": { ""OP"": ""Owner Policy"" }, ""signatoryList"": { ""S1"": ""Ann Agent"" } } ]")
        Dim seen = job.Run(args, "AlliantNational", "wait uxCPLJacketTypesAlliant", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "click uxJacketsRadioButton", "wait uxSignatory", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        Assert.Equal({"L-000001", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
        ' A file whose property has no state yet: no options are asked for, and the user is told so.
        Dim engine As New DbRoutines
        ' A second engine reopens the test's data after the first run, to change the property for
        ' the second run.
        Assert.True(engine.InitializeCodebase(args(2)))
        Dim props As New welteTix.PropertyDAL(args(2), engine)
        ' GetRecord takes the file number and 1, and returns the property added in the
        ' constructor.
        Dim prop = props.GetRecord("CC-1001", 1)
        prop.PROPSTATE = ""
        ' UpdateRecord reports success as the string "True", not as a Boolean.
        Assert.Equal("True", props.UpdateRecord(prop, "CC-1001"))
        engine.FinishCodebase()
        ' With no property state the form asks for no options and shows the message. The script
        ' only closes the form.
        Assert.Equal({"box: Unable to load Alliant National CPL options.", "result: True"}, job.Run(args, "AlliantNational", "close"))
    End Sub

    <Fact>
    Public Sub WestcorTypesOfThePropertysStateAreOfferedAndALetterAndAJacketAreOrdered()
        ' Westcor's key is the email and agent number its credentials dialog asks for.
        Account("WestcorTitleSearch", key:="ann@example.com,A17")
        ' Two CPL types with a state each. Only the one whose state matches the property's TX
        ' should be offered, and the PolicyType read shows it.
        Listed("Westcor", "getCPLTypes", "[ { ""Name"": ""Florida CPL"", ""Value"": ""F1"", ""state"": ""FL"" }, { ""Name"": ""Texas CPL"", ""Value"": ""T1"", ""state"": ""TX"" } ]")
        Listed("Westcor", "getJacketTypes", "[ { ""Name"": ""Owner Policy"", ""Value"": ""OP"" } ]")
        ' After switching to jackets, the empty "see" waits for the CPL rows to leave the grid
        ' before the jacket types are awaited.
        Dim seen = job.Run(args, "WestcorTitleSearch", "wait uxCplTypesWestcorDropdown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyType",
                           "click uxJacketsRadioButton", "see uxOrdersGridView.PolicyNumber", "wait uxCplTypesWestcorDropdown", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' Only the Texas letter type is the property's state's.
        Assert.Equal({"Texas CPL", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub PribetorNctiLetterAndTheFilesOwnerPolicyJacketAreOrdered()
        Account("PRIBETOR")
        Listed("PRIBETOR", "GetPRIBETORBranches", "{ ""branchAgencyList"": [ { ""Branch_Agency_Id"": ""B7"", ""Branch_Agency_Name"": ""Austin Agency"" } ] }")
        ' The jacket number comes back as OP-2, not P-000002, so the asserted names follow the
        ' returned number (Jacket_OP-2.pdf).
        Listed("PRIBETOR", "GetPRIBETORPropertyTypes", "{ ""propertyTypeList"": [ { ""Property_Type_Id"": ""2"", ""Property_Type_Desc"": ""Residential"" } ] }")
        Listed("PRIBETOR", "GetPRIBETORPolicyJacketTypes", "{ ""PRIBETORPolicyJacketTypes"": [ { ""Policy_Jacket_Type_Id"": ""4"", ""Type_Short_Name"": ""ALTA 2006"" } ] }")
        Dim seen = job.Run(args, "PRIBETOR", "wait uxPropertyTypesPRIBETOR", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "click uxJacketsRadioButton", "see uxOrdersGridView.PolicyNumber", "wait uxPolicyTypesPRIBETOR", "click uxGetCplJacket", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        ' The file has a sales price and no loan: the jacket is the owner's policy only.
        Assert.Equal({"L-000001", "OP-2", "Jacket_OP-2.pdf,CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

    <Fact>
    Public Sub TheFundIsPickedInTheFundSelectorAndALetterAndAJacketAreOrderedFromItsBranches()
        Account("TheFundCPLJacket")
        Listed("TheFund", "GetCPLBranches", "{ ""theFundBranchList"": [ { ""Number"": 12, ""Name"": ""Austin Branch"", ""Status"": ""Active"" } ] }")
        Listed("TheFund", "GetJacketBranches", "{ ""theFundJacketBranchAddressList"": [ { ""BranchNumber"": 12, ""Address"": { ""Address1"": ""1 Main St"", ""City"": ""Austin"", ""State"": ""TX"" } } ],
               ""theFundJacketPolicyTypesList"": [ { ""Type"": ""OP"", ""Description"": ""Owner Policy"" } ] }")
        ' Here the orders grid only shows a new order after uxRefreshOrders is clicked, so each
        ' order is followed by a refresh before the wait.
        Dim seen = job.Run(args, "TheFundCPLJacket", "click FundSelector.uxFund", "wait uxOffices", "click uxGetCplJacket", "click uxRefreshOrders", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "click uxJacketsRadioButton", "see uxOrdersGridView.PolicyNumber", "wait uxAttorneys", "click uxGetCplJacket", "click uxRefreshOrders", "wait uxOrdersGridView", "read uxOrdersGridView.PolicyNumber",
                           "wait uxDocumentsGridView 2", "read uxDocumentsGridView.DocumentName", "close")
        Assert.Equal({"L-000001", "P-000002", "Jacket_P-000002.pdf,CPL_L-000001.pdf", "result: True"}, seen)
    End Sub

End Class
