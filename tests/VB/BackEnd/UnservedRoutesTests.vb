' Drives three forms of the client application against a back end seeded for each test, and turns
' what their grids show into strings that the tests compare. Each test starts a BackEndStandIn on
' its own port, puts JSON records into named collections, then takes a RoutesJob from it. The
' job's methods build a form, call its load and click handlers by name, and read the grid's
' DataSource. The report test first writes files through the link client, so the report reads back
' what SaveFile stored. The templates test wraps its call between the job's Start and Finish.
Imports IxmeFen

''' <summary>
''' Routes of the back end the suite's callers read that its stand-in left unanswered: 009's premium reports
''' (Reports menu), 013's message templates' order (StartProgram.SpeedTextEmailTemplate's dialog) and 010's
''' request/response viewer (as the title search forms' XML button opens it).
''' </summary>
<Collection("Forms")>
Public Class UnservedRoutesTests

    ''' <summary>
    ''' Each method creates and disposes its own form or client, so calls share no state except what
    ''' the back end keeps.
    ''' </summary>
    Public Class RoutesJob
        Inherits IxmeFenRoutesTests.IxmeFenJob

        ''' <summary>
        ''' Stores one closed file under client number 1007. Remittance is 30% of the premium. The
        ''' single settlement charge row carries the same fee for buyer and seller, which is what
        ''' the report's average buyer's fee is computed from.
        ''' </summary>
        Public Sub SaveFile(fileNo As String, closed As Date, officer As String, customer As String, premium As Decimal, fee As Decimal)
            Using c As New welteTix.ccLink.TelteNexClient
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {
                    .CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo, .CLOSEDATE = closed, .FILESTATUS = "P", .CLOSEOFCR = officer, .CUSTCODE = customer, .CUSTNAME = customer & " Realty"},
                    .TiOwner = New welteTix.ccLink.TIOWNER With {.PREMIUM = premium, .REMITTANCE = premium * 0.3D},
                    .SetlChrg = {New welteTix.ccLink.SETLCHRG With {.SITMNO = 1101, .SITMDESC = "Settlement fee", .SITMBUYER = fee, .SITMSELLER = fee}}})
            End Using
        End Sub

        ''' <summary>The report as 009's Reports menu opens it, searched for May 2024: name, files, total premium, average buyer's fee.</summary>
        Public Function Report(type As welteTix.ReportType, dataPath As String) As String()
            ' The first item of args is the client number the files were saved under, and the
            ' third passes the back end's data path.
            Using form As New welteTix.frmEscrowOffReport With {.ClientID = 7, .args = {"1007", "", dataPath}, .reportType = type}
                ' Load is run first, as showing the form would run it, and the range is set
                ' afterwards, so the search uses the dates written here.
                Invoke(form, "frmEscrowOffReport_Load", form, EventArgs.Empty)
                CType(Member(form, "uxFromDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = #5/1/2024#
                CType(Member(form, "uxToDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = #5/31/2024#
                ' The search handler fills uxReport's DataSource with a List of Mastertable, one
                ' row per group of the chosen report type.
                Invoke(form, "btnSearch_Click", form, EventArgs.Empty)
                Dim rows = CType(CType(Member(form, "uxReport"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.Mastertable))
                ' Sorting by CloseOffcr fixes the output order. For the realtor report this field
                ' holds the customer name, as the expected realtor rows show.
                Return rows.OrderBy(Function(r) r.CloseOffcr).Select(Function(r) $"{r.CloseOffcr} {r.ClosedFiles} {r.TotalPremium:0.00} {r.AvgSetlFeeBuyer:0.00}").ToArray()
            End Using
        End Function

        ''' <summary>The request/response viewer as a title search form's XML button opens it: its requests' and responses' rows.</summary>
        Public Function Viewer(clientId As Integer, ccMasterId As Long, orderId As String) As String()
            ' Partner and orderId pick the title search whose request and responses are shown.
            Using form As New welteTix.frmViewReqResponse With {.clientID = clientId, .ccMasterID = ccMasterId, .rType = welteTix.RequestType.Title, .args = {"1007", "CC-1", "", "", "ann@example.com"}, .Partner = "SearchConnect", .orderId = orderId}
                Invoke(form, "frmViewReqResponse_Load", form, EventArgs.Empty)
                ' Request rows come first, then response rows. Only response rows get their Active
                ' flag appended, which tells the two kinds apart in the expected strings.
                Return {"uxRequestsGrid", "uxResponseGrid"}.SelectMany(Function(g) CType(CType(Member(form, g), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.XMLData)).
                    Select(Function(x) $"{x.type} {x.data}" & If(g = "uxResponseGrid", $" {x.Active}", ""))).ToArray()
            End Using
        End Function

        ''' <summary>The Speed Text templates dialog: its list after the last is moved up and the order saved, and as it opens again.</summary>
        Public Function MoveLastUp() As String()
            ' Reads whichever form is passed, so the same projection serves both the edited dialog
            ' and the reopened one.
            Dim names = Function(f As SpeedTextTemplate) String.Join(",", CType(CType(Member(f, "uxTemplates"), Telerik.WinControls.UI.RadGridView).DataSource, IEnumerable(Of IxmeFen.TemplateList)).Select(Function(t) t.TemplateName))
            Dim saved As String
            Using form As New SpeedTextTemplate With {.ClientID = 7, .fileNo = "CC-1", .templateType = 1}
                Invoke(form, "LoadTemplates")
                Dim grid = CType(Member(form, "uxTemplates"), Telerik.WinControls.UI.RadGridView)
                ' The last row is selected before btnUp_Click, because the move acts on the
                ' selected row.
                grid.Rows(grid.Rows.Count - 1).IsSelected = True
                Invoke(form, "btnUp_Click", form, EventArgs.Empty)
                Invoke(form, "btnUpdateOrder_Click", form, EventArgs.Empty)
                saved = names(form)
            End Using
            ' A new dialog loads from the back end again, so the second string shows what was
            ' saved rather than what the first grid held.
            Using form As New SpeedTextTemplate With {.ClientID = 7, .fileNo = "CC-1", .templateType = 1}
                Invoke(form, "LoadTemplates")
                Return {saved, names(form)}
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Three files are saved, but only two close inside the searched month.
    ''' </summary>
    <Fact>
    Public Sub ThePremiumReportsTotalTheFilesClosedInTheMonth()
        Using backEnd As New BackEndStandIn(5660)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of RoutesJob)()
            job.SaveFile("CC-1", #5/2/2024#, "Ann", "ACME", 1000D, 300D)
            job.SaveFile("CC-2", #5/20/2024#, "Ann", "BETA", 500D, 100D)
            job.SaveFile("CC-3", #7/1/2024#, "Bob", "ACME", 900D, 50D)
            ' The two files in range give a premium of 1000 + 500 = 1500.00 and an average buyer's
            ' fee of (300 + 100) / 2 = 200.00. The third file is left out by its closing date.
            Assert.Equal({"Ann 2 1500.00 200.00"}, job.Report(welteTix.ReportType.ClosingOfficer, backEnd.DataPath))
            ' Grouped by customer, each customer has one file in range, so each total equals that
            ' file's premium and fee.
            Assert.Equal({"ACME Realty 1 1000.00 300.00", "BETA Realty 1 500.00 100.00"}, job.Report(welteTix.ReportType.Realtor, backEnd.DataPath))
        End Using
    End Sub

    <Fact>
    Public Sub SpeedTextTemplatesKeepTheOrderSaved()
        Using backEnd As New BackEndStandIn(5661)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            For Each t In {"1 Arrived", "2 Balance", "3 Closing"}
                ' Each template is keyed by its leading digit and named by the text after the
                ' space. All three start with SortOrder 0.
                backEnd.Put("messagetemplates", t.Substring(0, 1), $"{{ ""MessageTemplateID"": {t.Substring(0, 1)}, ""ClientID"": 7, ""UserID"": ""ann@example.com"", ""TemplateType"": ""1"", ""TemplateName"": ""{t.Substring(2)}"", ""Template"": ""{t.Substring(2)}"", ""templateText"": ""{t.Substring(2)}"", ""ClientTemplate"": true, ""SortOrder"": 0 }}")
            Next
            Dim job = backEnd.Job(Of RoutesJob)()
            job.Start(backEnd.Company)
            ' Both strings match, so the order after the move survives reopening the dialog.
            Assert.Equal({"Closing,Arrived,Balance", "Closing,Arrived,Balance"}, job.MoveLastUp())
            job.Finish()
        End Using
    End Sub

    <Fact>
    Public Sub TheRequestResponseViewerListsTheOrderSentAndThePartnersResponse()
        Using backEnd As New BackEndStandIn(5662)
            ' Request is JSON stored as an escaped string, and the expected viewer row shows it
            ' unescaped.
            backEnd.Put("titlesearches", "1", "{ ""id"": 1, ""ClientID"": 7, ""CCMasterID"": 3, ""Partner"": ""SearchConnect"", ""OrderID"": ""7"", ""CreateDatetime"": ""2024-05-01T09:00:00"", ""Request"": ""{\""FileNo\"":\""CC-1\""}"" }")
            ' The response is linked to the search only by OrderId, and its own Partner is what
            ' the expected response row shows.
            backEnd.Put("titlepartnerresponses", "1", "{ ""Partner"": ""Investors"", ""OrderId"": ""7"", ""TitleAgentXML"": ""<Commitment>C-500</Commitment>"" }")
            Assert.Equal({"Request {""FileNo"":""CC-1""}", "Investors <Commitment>C-500</Commitment> True"}, backEnd.Job(Of RoutesJob)().Viewer(7, 3, "7"))
        End Using
    End Sub

End Class
