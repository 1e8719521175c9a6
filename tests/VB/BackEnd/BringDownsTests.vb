Imports System.ComponentModel
Imports CALMENO.DAL.DBF

''' <summary>
''' Bring-downs through the back end's stand-in: 009's list of the client's TitleWave/WestCor/Old
''' Republic title searches (MainForm1's bring-down worker) and a WestCor bring-down ordered on one
''' through 010's BringDown dialog, which then shows it in its history; TitleWave's bring-down dialog and
''' Sytato's update dialog order theirs on the partner's search; the tab's search when the back end sends nothing back;
''' Sytato's add-documents dialog when its gateway can't be reached.
''' </summary>
<Collection("Forms")>
Public Class BringDownsTests

    ''' <summary>
    ''' Because it inherits MarshalByRefObject, Job creates it inside the domain that reads
    ''' job.config, and the test calls it through a proxy. Only strings, longs and arrays cross
    ''' between the domains.
    ''' </summary>
    Public Class BringDownsJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' The client number "1007" only resolves once the test has put the clients/7 record that
        ''' maps ClientId 7 to it. Without that record, the id lookup by client 7 cannot find the
        ''' file.
        ''' </summary>
        Public Function SaveFile(fileNo As String) As Long
            Using c As New welteTix.ccLink.TelteNexClient
                ' The tracking name is built as "Sale " plus the file number, so SaveFile("BD-1")
                ' shows up in the dashboard string as "BD-1 Sale BD-1 …".
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {.CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo, .TRACKNAME = "Sale " & fileNo}})
                Return c.GetCCMasterIdByClientIdAndFileNo(7, fileNo)
            End Using
        End Function

        ''' <summary>The dashboard's bring-down list: file, partner, order and whether one was ordered.</summary>
        Public Function Dashboard() As String
            ' A worker is constructed but never started, so no background thread runs.
            Using form As New welviLix.MainForm1
                SetMember(form, "_clientId", 7)
                Dim e As New DoWorkEventArgs(Nothing)
                ' BringdownsThread_DoWork is called directly on this thread, so e.Result is
                ' already filled when Invoke returns. An empty list joins to "", which the first
                ' assertion expects.
                Invoke(form, "BringdownsThread_DoWork", form, e)
                Return String.Join(",", CType(e.Result, List(Of welviLix.BringDown)).Select(Function(b) $"{b.fileNo} {b.TrackingName} {b.partnerName} {b.orderID} {b.bringDownOrdered}"))
            End Using
        End Function

        ''' <summary>The bring-down tab's Search on a file number; the message boxes it showed.</summary>
        Public Function LookUp(fileNo As String) As Integer
            ' The timer's lambda captures this counter and increments it; the lambda runs only
            ' while a message loop pumps, such as a dialog's own modal loop.
            Dim shown = 0
            Using form As New welviLix.MainForm1, answerer As New Timer With {.Interval = 100}
                AddHandler answerer.Tick, Sub()
                                              ' Each modal form that is open at a tick is counted
                                              ' once and then closed, which ends its modal loop so
                                              ' the click handler can go on.
                                              For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                                  shown += 1
                                                  box.Close()
                                              Next
                                          End Sub
                answerer.Start()
                SetMember(form, "_clientId", 7)
                ' Setting Text on the field returned by Member stands in for the user typing into
                ' the box before Search is clicked.
                Member(form, "txtFileNum").Text = fileNo
                Invoke(form, "RadButton1_Click", form, EventArgs.Empty)
            End Using
            Return shown
        End Function

        ''' <summary>010's BringDown dialog for a WestCor order: loads, submits its first product, shows its history.</summary>
        Public Function OrderWestCor(dataPath As String, fileNo As String, ccMasterId As Long, orderId As String) As String
            ' The DBF engine is initialised on the data path before the form is built, because the
            ' form is handed the engine; FinishCodebase runs only after the history has been read.
            Dim engine As New DbRoutines
            engine.InitializeCodebase(dataPath)
            ' The args array holds the client number, the file number and the data path; the
            ' client number and clientId 7 must agree with the clients record the test put.
            Using form As New welteTix.BringDown With {.args = {"1007", fileNo, dataPath}, .partner = "WestcorTitleSearch", .OrderID = orderId, .clientId = 7,
                .ccMasterId = ccMasterId, .dbEngine = engine, .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Invoke(form, "BringDown_Load", form, EventArgs.Empty)
                ' The date set here reappears, formatted MM/dd/yyyy, as the history row's
                ' closingDate in the returned string.
                CType(Member(form, "uxClosingDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = #6/15/2024#
                ' Index 0 selects the first product; with the westcorbringdowntypes/3 record
                ' seeded, the history row's ProductType reads "Bringdown Search".
                CType(Member(form, "cboProduct"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 0
                ' With no answer given, each new box is closed unless it has a button whose text,
                ' with & removed, is empty.
                Answering(Sub() Invoke(form, "WestCorBringDownSubmit"))
                ' The history is read from the grid's DataSource after the submit, so it shows
                ' what the submit left behind.
                Dim history = CType(CType(Member(form, "rgBringdownHistory"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.WCBringDownRequest))
                engine.FinishCodebase()
                Return String.Join(",", history.Select(Function(h) $"{h.ProductType} {h.closingDate:MM/dd/yyyy} {h.emailID}"))
            End Using
        End Function

        ''' <summary>010's TitleWaveBringDown on an order: loads TitleWave's choices, submits the second type, shows its history.</summary>
        Public Function OrderTitleWave(fileNo As String, ccMasterId As Long, orderId As String) As String
            Using form As New welteTix.TitleWaveBringDown With {.args = {"1007", fileNo}, .partner = "TitleWave", .OrderID = orderId, .clientId = 7,
                .ccMasterId = ccMasterId, .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                ' The load is wrapped in Answering as well, so any box it raises is closed instead
                ' of blocking the test.
                Answering(Sub() Invoke(form, "BringDown_Load", form, EventArgs.Empty))
                CType(Member(form, "cboBringDownType"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 2
                Answering(Sub() Invoke(form, "uxSubmit_Click", form, EventArgs.Empty))
                Dim history = CType(CType(Member(form, "rgBringdownHistory"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.TWBringDownRequest))
                ' Each history row is joined as type, product, reference and status. With the
                ' seeded request this gives "Date Down Owner Search BD-2 Submitted".
                Return String.Join(",", history.Select(Function(h) $"{h.bringdownType} {h.ProductName} {h.CustomerRefno} {h.Status}"))
            End Using
        End Function

        ''' <summary>010's TitleWaveBringDown on an order: submits its first type, then a second time, answering
        ''' the question about the bringdowns already submitted with No; the types in its history.</summary>
        Public Function OrderTitleWaveAgain(fileNo As String, ccMasterId As Long, orderId As String) As String
            Using form As New welteTix.TitleWaveBringDown With {.args = {"1007", fileNo}, .partner = "TitleWave", .OrderID = orderId, .clientId = 7,
                .ccMasterId = ccMasterId, .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Answering(Sub() Invoke(form, "BringDown_Load", form, EventArgs.Empty))
                CType(Member(form, "cboBringDownType"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 1
                Answering(Sub() Invoke(form, "uxSubmit_Click", form, EventArgs.Empty))
                ' The second submit finds the first submit in the order's history and asks first;
                ' answering "No" is meant to leave only one "Standard" in the history.
                Answering(Sub() Invoke(form, "uxSubmit_Click", form, EventArgs.Empty), "No")
                Dim history = CType(CType(Member(form, "rgBringdownHistory"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.TWBringDownRequest))
                Return String.Join(",", history.Select(Function(h) h.bringdownType))
            End Using
        End Function

        ''' <summary>010's BringDownSytato on an order: the products offered, then the first ordered as an update.</summary>
        Public Function OrderSytato(ccMasterId As Long, orderGuid As String) As String
            ' OrderGuid "g-1" and OrderID "1" match the OrderID and ParentOrderID of the
            ' titlesearches/5 record that the test seeds.
            Using form As New welteTix.BringDownSytato With {.OrderGuid = orderGuid, .OrderID = "1", .clientId = 7, .ccMasterId = ccMasterId,
                .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Invoke(form, "BringDownSytato_Load", form, EventArgs.Empty)
                ' The offered products are read before submitting, from the list that the load
                ' filled from the partnerlists/sy record.
                Dim offered = String.Join(",", CType(Member(form, "RadListView1"), Telerik.WinControls.UI.RadListView).Items.Select(Function(i) i.Text))
                Answering(Sub() Invoke(form, "uxSubmitDocuments_Click", form, EventArgs.Empty))
                Return offered
            End Using
        End Function

        ''' <summary>010's AddDocumentsSytato on an order: the file's archived PDF (stored already, id 5) ticked and submitted; the messages shown.</summary>
        Public Function SubmitSytatoDocument(dataPath As String, fileNo As String) As String()
            ' dataPath is expected to end with a backslash, since these paths are concatenated
            ' rather than combined; the test passes Company & "DATA\", and Company already ends in
            ' one.
            Directory.CreateDirectory(dataPath & "ARCHIVE DOCUMENTS\" & fileNo)
            ' The file holds only a PDF header line; it exists so the form's load can list an
            ' archived document for the file.
            File.WriteAllText(dataPath & "ARCHIVE DOCUMENTS\" & fileNo & "\Deed.pdf", "%PDF-1.4")
            Using form As New welteTix.AddDocumentsSytato With {.DataPath = dataPath, .FileNo = fileNo, .OrderGuid = "g-1", .clientId = 7,
                .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Invoke(form, "AddDocumentsSytato_Load", form, EventArgs.Empty)
                Dim row = CType(Member(form, "uxDocsGridView"), Telerik.WinControls.UI.RadGridView).Rows(0)
                ' Cell 0 ticks the row, and cell 4 is given "5", the id of the already stored
                ' document that the summary names.
                row.Cells(0).Value = True
                row.Cells(4).Value = "5"
                ' The messages collected by PartnerFormHost.Answering are returned as an array;
                ' the test expects exactly one.
                Return PartnerFormHost.Answering(form, Sub() Invoke(form, "uxSubmitDocuments_Click", form, EventArgs.Empty)).ToArray()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Checks that a bring-down ordered on a title search shows up both in that order's history and
    ''' in the dashboard list.
    ''' </summary>
    <Fact>
    Public Sub ABringDownOrderedOnATitleSearchIsInItsHistoryAndTheDashboardsList()
        Using backEnd As New BackEndStandIn(5199)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("westcorbringdowntypes", "3", "{ ""ID"": 3, ""Name"": ""Bringdown Search"" }")
            Dim job = backEnd.Job(Of BringDownsJob)()
            Dim id = job.SaveFile("BD-1")
            ' Before any titlesearches record exists, the dashboard list is empty.
            Assert.Equal("", job.Dashboard())
            ' The record embeds the id returned by SaveFile, so the search belongs to file BD-1 of
            ' client 7.
            backEnd.Put("titlesearches", "1", $"{{ ""ClientID"": 7, ""CCMasterID"": {id}, ""Partner"": ""WestCor"", ""OrderID"": ""WC-55"" }}")
            Assert.Equal("BD-1 Sale BD-1 WestCor WC-55 False", job.Dashboard())

            Assert.Equal("Bringdown Search 06/15/2024 ann@example.com", job.OrderWestCor(backEnd.DataPath, "BD-1", id, "WC-55"))
            ' After the order is placed, the same row's last field turns from False to True.
            Assert.Equal("BD-1 Sale BD-1 WestCor WC-55 True", job.Dashboard())
        End Using
    End Sub

    <Fact>
    Public Sub TitleWaveAndSytatoOrderTheirBringDownsOnTheirSearches()
        Using backEnd As New BackEndStandIn(5330)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("partnerlists", "tw", "{ ""Partner"": ""TitleWave"", ""List"": ""BringdownTypes"", ""Items"": [ ""Standard"", ""Date Down"" ] }")
            backEnd.Put("partnerlists", "sy", "{ ""Partner"": ""Sytato"", ""List"": ""BringDownProducts"", ""Items"": [ { ""Id"": ""601"", ""Name"": ""Bring-down to date"" } ] }")
            Dim job = backEnd.Job(Of BringDownsJob)()
            Dim id = job.SaveFile("BD-2")
            ' Request is a JSON string nested inside the record, hence the escaped quotes. Its
            ' FileNo and ProductType come back as the history's CustomerRefno and ProductName.
            backEnd.Put("titlesearches", "4", $"{{ ""ClientID"": 7, ""CCMasterID"": {id}, ""Partner"": ""TitleWave"", ""OrderID"": ""TW-9"", ""Request"": ""{{\""FileNo\"":\""BD-2\"",\""ProductType\"":\""Owner Search\""}}"" }}")
            backEnd.Put("titlesearches", "5", $"{{ ""ClientID"": 7, ""CCMasterID"": {id}, ""Partner"": ""Sytato"", ""OrderID"": ""g-1"", ""ParentOrderID"": ""1"", ""OrderStatus"": ""Complete"" }}")

            Assert.Equal("Date Down Owner Search BD-2 Submitted", job.OrderTitleWave("BD-2", id, "TW-9"))
            Assert.Equal("Bring-down to date", job.OrderSytato(id, "g-1"))
            ' Every record in the store's titlesearches folder is parsed, and Single fails unless
            ' exactly one of them has RequestType "Update".
            Dim update = Directory.GetFiles(Path.Combine(backEnd.Store, "titlesearches")).Select(Function(f) Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(f))).
                Single(Function(o) CStr(o("RequestType")) = "Update")
            ' The update is expected to point back to parent order "1" with status "Received".
            Assert.Equal({"1", "Received"}, {CStr(update("ParentOrderID")), CStr(update("OrderStatus"))})
        End Using
    End Sub

    <Fact>
    Public Sub ABringDownLookUpThatGetsNothingBackSaysSo()
        ' Only EmptyAnswers listens on this port, because startBackEnd False starts no back end.
        ' The Using disposes the domain first and the listener last.
        Using listener = EmptyAnswers(5815), backEnd As New BackEndDomain(5815, False)
            ' An empty answer is expected to raise exactly one box during the search.
            Assert.Equal(1, backEnd.Job(Of BringDownsJob)().LookUp("BD-4"))
        End Using
    End Sub

    <Fact>
    Public Sub SytatoDocumentsSubmittedWhileTheGatewayCannotBeReachedSaySo()
        ' Nothing listens on the port: the gateway cannot be reached.
        Using backEnd As New BackEndDomain(5897, False)
            ' With nothing on the port, the submit is expected to report a single message.
            Assert.Single(backEnd.Job(Of BringDownsJob)().SubmitSytatoDocument(backEnd.Company & "DATA\", "BD-5"))
        End Using
    End Sub

    <Fact>
    Public Sub ASecondTitleWaveBringDownOnAnOrderIsOnlySentAfterTheUserAgrees()
        Using backEnd As New BackEndStandIn(7102)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("partnerlists", "tw", "{ ""Partner"": ""TitleWave"", ""List"": ""BringdownTypes"", ""Items"": [ ""Standard"", ""Date Down"" ] }")
            Dim job = backEnd.Job(Of BringDownsJob)()
            Dim id = job.SaveFile("BD-3")
            backEnd.Put("titlesearches", "6", $"{{ ""ClientID"": 7, ""CCMasterID"": {id}, ""Partner"": ""TitleWave"", ""OrderID"": ""TW-10"", ""Request"": ""{{\""FileNo\"":\""BD-3\"",\""ProductType\"":\""Owner Search\""}}"" }}")
            ' The first bringdown is in the order's history, so the second asks first; No keeps it unsent.
            Assert.Equal("Standard", job.OrderTitleWaveAgain("BD-3", id, "TW-10"))
        End Using
    End Sub

End Class
