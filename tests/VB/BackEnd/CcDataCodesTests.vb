Imports CALMENO.DAL.DBF

''' <summary>
''' ccData's codes that keep the suite's records in the back end, through its stand-in: 19 and 22 (a
''' file's critical items from partner orders reach CRITITEMS.DBF, and a partner's received notice sets
''' the item's received date), 18 (a Simplifile recording order is kept), and the token that code 20's
''' services page is opened with (APIFunctions.BrariZaTokenAquire).
''' </summary>
<Collection("Forms")>
Public Class CcDataCodesTests

    Public Class CodesJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Slots 0–5 are fixed, and the values in more fill the slots from index 6 onward; more
        ''' than 12 of them would run past the 18-slot array.
        ''' </summary>
        Public Function Run(code As Integer, dataPath As String, fileNo As String, ParamArray more As String()) As String
            Dim args = {"1007", fileNo, dataPath, "Ann Closer", "ann@example.com", "True", "", "", "", "", "", "", "", "", "", "", "", ""}
            For i = 0 To more.Length - 1
                args(6 + i) = more(i)
            Next
            Dim cc As New welteTix.ccData
            Dim result = cc.StartProgram(code, args)
            ' If ccData left a critical-item worker running, messages are pumped until it
            ' finishes, so that its writes land before Run returns. When the field holds no
            ' worker, the loop is skipped.
            Dim worker = TryCast(Member(cc, "_UpdateCritItemThread"), ComponentModel.BackgroundWorker)
            While worker IsNot Nothing AndAlso worker.IsBusy
                Application.DoEvents()
            End While
            Return result
        End Function

        ''' <summary>A file saved with its critical items, as the sync and a partner order leave them.</summary>
        Public Function SaveFile(fileNo As String) As Long
            Using c As New welteTix.ccLink.TelteNexClient
                ' Item 5 carries order id 77 and item 6 carries none; after code 19, only "Lien
                ' search 77" is expected locally.
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {
                    .CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo},
                    .CritItems = {New welteTix.ccLink.CRITITEM With {.CritItemsID = 5, .OrderID = "77", .NAMEADDRX = "Lien search"},
                                  New welteTix.ccLink.CRITITEM With {.CritItemsID = 6, .NAMEADDRX = "Survey"}}})
                Return c.GetCCMasterIdByClientIdAndFileNo(7, fileNo)
            End Using
        End Function

        Public Function Token(password As String) As String
            Return welteTix.APIFunctions.BrariZaTokenAquire("1007", "CC-1", "ann@example.com", password, "start.aspx")
        End Function

        ''' <summary>The address that ccData's map image (GetGoogleImage, with a file's arguments) asks the map service for,
        ''' for a file saved with its property; the request is kept here, not sent, and the box then shown is closed.</summary>
        Public Function MapRequest(fileNo As String) As String
            Using c As New welteTix.ccLink.TelteNexClient
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {.CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo},
                    .Property = {New welteTix.ccLink.PROPERTY With {.PROPSTREET = "12 Main St", .PROPCITY = "Clearwater", .PROPSTATE = "FL", .PROPZIP = "33755"}}})
            End Using
            ' Once this prefix is registered, every WebRequest created for the map address goes to
            ' MapService for the rest of this domain's life.
            Net.WebRequest.RegisterPrefix("https://maps.googleapis.com/", New MapService)
            ' The overload taking Object() is picked by its parameter types, since GetMethod by
            ' name alone could match more than one.
            Dim image = GetType(welteTix.ccData).GetMethod("GetGoogleImage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(Object())}, Nothing)
            ' The file's arguments are wrapped in an outer array because MethodInfo.Invoke takes
            ' the method's parameters as an array.
            Answering(Sub() image.Invoke(New welteTix.ccData, {New Object() {"1007", fileNo, ""}}))
            ' The captured address is unescaped so the test can match spaces and the | separators
            ' literally.
            Return Uri.UnescapeDataString(MapService.Asked)
        End Function
    End Class

    Public Class MapService
        Implements Net.IWebRequestCreate

        ''' <summary>
        ''' Shared, so the value set inside Create can be read back after the call; it lives per
        ''' application domain.
        ''' </summary>
        Public Shared Asked As String

        Public Function Create(uri As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
            Asked = uri.AbsoluteUri
            ' Throwing here means the request is only recorded and nothing goes out over the
            ' network.
            Throw New Net.WebException("not sent")
        End Function
    End Class

    ''' <summary>
    ''' Reads the local DBF in the test's own domain. Each item becomes "name order date", and an
    ''' empty received date leaves a trailing space, as in "Lien search 77 ".
    ''' </summary>
    Private Shared Function LocalItems(backEnd As BackEndStandIn, fileNo As String) As String()
        Dim engine As New DbRoutines
        engine.InitializeCodebase(backEnd.DataPath)
        Dim items = New welteTix.CritItemsDAL(backEnd.DataPath, engine).GetRecord(fileNo)
        engine.FinishCodebase()
        Return items.Select(Function(c) $"{c.NAMEADDRX.Trim()} {c.OrderID.Trim()} {c.RECVDDATE:MM/dd/yyyy}").ToArray()
    End Function

    <Fact>
    Public Sub AFilesPartnerItemsReachCritItemsAndTheirReceivedNoticeSetsTheDate()
        Using backEnd As New BackEndStandIn(5194)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of CodesJob)()
            Dim id = job.SaveFile("CC-1")
            ' Code 19 brings the file's partner-ordered items into CRITITEMS.DBF, without a
            ' received date yet.
            Assert.Equal("**SUCCESS**", job.Run(19, backEnd.DataPath, "CC-1"))
            Assert.Equal({"Lien search 77 "}, LocalItems(backEnd, "CC-1"))

            ' The notice names item 5 and order 77 of this file; its UpdateDateTime is what code
            ' 22 writes as the received date.
            backEnd.Put("crititemupdates", "1", $"{{ ""id"": 1, ""CritItemsID"": 5, ""OrderID"": ""77"", ""CCMasterID"": {id}, ""ClientID"": 7, ""FileNo"": ""CC-1"", ""UpdateDateTime"": ""2024-05-03T10:00:00"", ""Active"": true }}")
            Assert.Equal("**SUCCESS**", job.Run(22, backEnd.DataPath, "CC-1"))
            Assert.Equal({"Lien search 77 05/03/2024"}, LocalItems(backEnd, "CC-1"))
            Dim notice = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(backEnd.Store, "crititemupdates", "1.json")))
            ' After code 22, the notice in the store is marked inactive.
            Assert.False(CBool(notice("Active")))
        End Using
    End Sub

    <Fact>
    Public Sub ARecordingOrderIsKeptForItsFile()
        Using backEnd As New BackEndStandIn(5195)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of CodesJob)()
            Dim id = job.SaveFile("CC-1")
            ' args 6 and 7: document name and type; 10: the order id; 11-13: request, launch address, content.
            Assert.Equal("True", job.Run(18, backEnd.DataPath, "CC-1", "Deed.pdf", "Deed", "", "", "SF-9", "", "", ""))
            ' The first recording order stored is expected as record 1.
            Dim order = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(backEnd.Store, "erecordingorders", "1.json")))
            Assert.Equal({"SF-9", "In Process", "Deed.pdf", "Simplifile", CStr(id)}, {"OrderID", "OrderStatus", "Documentname", "Partner", "CCMasterID"}.Select(Function(m) CStr(order(m))))
        End Using
    End Sub

    <Fact>
    Public Sub TheServicesPageTokenIsGivenToAUserWhoSignsInAndOpensThePageOnce()
        Using backEnd As New BackEndStandIn(5196)
            backEnd.Put("users", "ann@example.com", "{ ""Email"": ""ann@example.com"", ""Password"": ""pw"", ""Active"": true }")
            Dim job = backEnd.Job(Of CodesJob)()
            ' A wrong password against the seeded user yields an empty token.
            Assert.Equal("", job.Token("wrong"))
            Dim page = job.Token("pw")
            Assert.Matches("^http://127.0.0.1:5196/api/auth/tokens/[0-9a-f]+/consume$", page)
            Using web As New Net.WebClient
                ' The token page can be opened once; a second request gets 404, so each token is
                ' consumed on first use.
                Assert.Contains("WebLink", web.DownloadString(page))
                Dim again = Assert.Throws(Of Net.WebException)(Function() web.DownloadString(page))
                Assert.Equal(Net.HttpStatusCode.NotFound, CType(again.Response, Net.HttpWebResponse).StatusCode)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheMapImageIsAskedForAtTheFilesProperty()
        Using backEnd As New BackEndStandIn(6545)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim asked = backEnd.Job(Of CodesJob)().MapRequest("CC-1")
            ' The street, city, state and zip are joined with spaces, once as the map's center and
            ' once in the blue "P" marker.
            Assert.Contains("center=12 Main St Clearwater FL 33755&markers=color:blue|label:P|12 Main St Clearwater FL 33755&", asked)
        End Using
    End Sub

End Class
