Imports CALMENO.DAL.DBF

''' <summary>
''' The dashboard's file list (009 MainForm1.GetOpenFiles) over the files that 010's sync (ccData code 0)
''' saved in the back end's stand-in, the file screen it opens for one, the sync's saves that send
''' some parts as Nothing, and a document uploaded from the file screen (UploadDownloadProgressForm) to the cloud.
''' </summary>
<Collection("Forms")>
Public Class DashboardFilesTests

    Public Class DashboardJob
        Inherits MarshalByRefObject

        ''' <summary>Syncs each file twice (the first call makes its record, the next sends the whole file).</summary>
        Public Sub Sync(dataPath As String, ParamArray fileNos As String())
            For Each fileNo In fileNos
                For i = 1 To 2
                    Dim args = {"1007", fileNo, dataPath, "Ann Closer", "ann@example.com", "False", "", "", "", "", "", "", "", "", "", "", "", ""}
                    Call New welteTix.ccData().StartProgram(0, args)
                Next
            Next
        End Sub

        ''' <summary>The dashboard's list for a file type ("Opened" or "Closed") and the number typed.</summary>
        Public Function Files(fileType As String, fileNumber As String) As String()
            Using form As New welviLix.MainForm1
                SetMember(form, "_clientId", 7)
                Invoke(form, "GetOpenFiles", fileNumber, fileType, "-- All --")
                Return CType(Member(form, "_files"), List(Of welviLix.DashboardFiles)).Select(Function(f) f.fileNo & " " & f.TRACKNAME).ToArray()
            End Using
        End Function

        ''' <summary>The files of the list the grid is bound to, once the files worker's load has run again.</summary>
        Public Function BoundFilesAfterReload() As Integer
            Using form As New welviLix.MainForm1
                SetMember(form, "_clientId", 7)
                Dim grid = CType(Member(form, "uxFileNumberGridView"), Telerik.WinControls.UI.RadGridView)
                Invoke(form, "GetOpenFiles", "", "Opened", "-- All --")
                grid.DataSource = Member(form, "_files")
                Invoke(form, "FilesOpenThread_DoWork", form, New System.ComponentModel.DoWorkEventArgs(New With {.fileNumber = "", .filetype = "Opened", .username = "-- All --"}))
                Return CType(grid.DataSource, List(Of welviLix.DashboardFiles)).Count
            End Using
        End Function

        ''' <summary>The dashboard opened on the settings' last branch: the files it lists then and after each branch named is picked.</summary>
        Public Function PickBranches(ParamArray names As String()) As String()
            Dim listed As New List(Of String)
            Using form As New welviLix.MainForm1, answerer As New Timer With {.Interval = 100}
                AddHandler answerer.Tick, Sub()
                                              For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                                  box.Close() ' "License file not found" ...
                                              Next
                                          End Sub
                answerer.Start()
                SetMember(form, "_clientId", 7) ' an unlicensed copy keeps it
                form.Show()
                For Each name In {""}.Concat(names)
                    Dim branches = CType(Member(form, "uxBranches"), Telerik.WinControls.UI.RadDropDownList)
                    If name <> "" Then branches.SelectedIndex = branches.FindStringExact(name)
                    Do
                        Application.DoEvents()
                    Loop Until CBool(Member(form, "_formLoaded")) AndAlso Not {"FilesOpenThread", "TrackingOpenThread", "CriticalItemsOpenThread"}.Any(Function(w) CType(Member(form, w), System.ComponentModel.BackgroundWorker).IsBusy)
                    Application.DoEvents()
                    Dim grid = CType(Member(form, "uxFileNumberGridView"), Telerik.WinControls.UI.RadGridView)
                    listed.Add(branches.Text & ": " & String.Join(",", grid.Rows.Select(Function(r) CType(r.DataBoundItem, welviLix.DashboardFiles).fileNo)))
                Next
                form.Close()
            End Using
            Return listed.ToArray()
        End Function

        ''' <summary>Options > Find UW Documents for an underwriter's files ordered in the last 30 days: the documents found, then the errors shown.</summary>
        Public Function FindUwDocuments(company As String, uwCode As String, docName As String) As String()
            Using find As New welviLix.FindDocuments With {.clientiD = 7, .dataPaths = New welteTix.DataPaths(company)}
                Member(find, "txtUWCode").Text = uwCode
                Member(find, "uxDocName").Text = docName
                CType(Member(find, "uxOrderDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = Today.AddDays(-30)
                Invoke(find, "_UpdateThread_DoWork", find, New System.ComponentModel.DoWorkEventArgs(Nothing))
                Dim found = CType(Member(find, "finalresult"), List(Of welviLix.Result)).Select(Function(r) r.fileno & " " & Path.GetFileName(r.documentName))
                Return found.Concat({Member(find, "errors").ToString()}).ToArray()
            End Using
        End Function

        ''' <summary>The file screen 009 opens for a file (010's FileNumberInfo): its file information panel.</summary>
        Public Function FileInformation(dataPath As String, fileNo As String) As String
            Dim engine As New DbRoutines
            engine.InitializeCodebase(dataPath)
            Try
                Using screen As New welteTix.FileNumberInfo(engine, "1007", fileNo, dataPath, False, "Main")
                    Return CType(Member(screen, "uxFileInfoLabel"), Control).Text
                End Using
            Finally
                engine.FinishCodebase()
            End Try
        End Function

        Public Function Sellers(fileNo As String) As String()
            Using c As New welteTix.ccLink.TelteNexClient
                Return c.GetBSInfoByCCMasterID(7, c.GetCCMasterIdByClientIdAndFileNo(7, fileNo)).Select(Function(b) b.BSLASTNAME.Trim()).ToArray()
            End Using
        End Function

        ''' <summary>A document put in through the file screen's progress dialog, and the name of its record in the back end (in store).</summary>
        Public Function Upload(file As String, ccMasterId As Long, store As String) As String
            Using form As New welviLix.UploadDownloadProgressForm With {.clientId = 7, .ccMasterId = ccMasterId, .uploadDocumentFullName = file,
                .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}, answerer As New Timer With {.Interval = 100}
                ' An error is shown in a box; the record is written once the transfer is done, after the dialog may have closed.
                AddHandler answerer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f IsNot form).ToList().ForEach(Sub(f) f.Close())
                answerer.Start()
                form.ShowDialog()
                Dim limit = Date.Now.AddSeconds(20)
                Do Until Directory.Exists(Path.Combine(store, "documents")) OrElse Date.Now > limit
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop
            End Using
            Using c As New welteTix.ccLink.TelteNexClient
                Return c.GetDocumentByDocName(Path.GetFileName(file), 7, ccMasterId)?.DocumentName
            End Using
        End Function

        ''' <summary>Sellers sent for a file with nothing else.</summary>
        Public Sub SendSellers(fileNo As String, ParamArray lastNames As String())
            Using c As New welteTix.ccLink.TelteNexClient
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {
                    .BSInfo = lastNames.Select(Function(n) New welteTix.ccLink.BSINFO With {.BSLASTNAME = n, .BSFLAG = "S"}).ToArray()})
            End Using
        End Sub
    End Class

    Private Shared Sub AddFile(backEnd As BackEndStandIn, fileNo As String, status As String)
        Dim engine As New DbRoutines
        engine.InitializeCodebase(backEnd.DataPath)
        Dim files As New welteTix.CcMasterDAL(backEnd.DataPath, engine)
        Dim m = files.Initialize_Field_Values()
        m.TRACKNAME = "Sale " & fileNo
        m.FILESTATUS = status
        m.ORDMADEDAT = Today.AddDays(-3)
        Assert.True(files.AddRecord(m, fileNo))
        engine.FinishCodebase()
    End Sub

    <Fact>
    Public Sub TheDashboardListsTheSyncedFilesByStatusAndNumber()
        Using backEnd As New BackEndStandIn(5192)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            backEnd.Put("clients", "8", "{ ""ClientId"": 8, ""ClientNo"": ""1008"" }")
            AddFile(backEnd, "CC-1", "O")
            AddFile(backEnd, "CC-2", "O")
            AddFile(backEnd, "CC-3", "P")
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1", "CC-2", "CC-3")

            Assert.Equal({"CC-1 Sale CC-1", "CC-2 Sale CC-2"}, job.Files("Opened", ""))
            Assert.Equal({"CC-3 Sale CC-3"}, job.Files("Closed", "3"))
            Assert.Empty(job.Files("Closed", "1"))
        End Using
    End Sub

    <Fact>
    Public Sub TheFilesWorkerLeavesTheListTheGridShowsUntilItsNewListIsBound()
        Using backEnd As New BackEndStandIn(7654)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            AddFile(backEnd, "CC-1", "O")
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1")
            Assert.Equal(1, job.BoundFilesAfterReload())
        End Using
    End Sub

    <Fact>
    Public Sub PickingAnotherBranchListsItsOpenFiles()
        Dim azureFile = Path.Combine(Path.GetDirectoryName(GetType(DashboardFilesTests).Assembly.Location), "ccAzure.dat")
        Dim savedAzureFile = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
        Using backEnd As New BackEndStandIn(5680)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            AddFile(backEnd, "CC-1", "O")
            AddFile(backEnd, "CC-3", "P")
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1", "CC-3")
            ' Two branches on the company (its path written two ways), in a settings folder that bin/ccAzure.dat points at.
            Dim settings = backEnd.Store & "/settings/" & Environment.UserName & "/"
            Directory.CreateDirectory(settings)
            File.WriteAllText(settings & "Branches.xml", $"<Branches><Branch name=""Main""><Path>{backEnd.Company.TrimEnd("/"c)}\</Path><Files /></Branch>
                <Branch name=""North""><Path>{backEnd.Company}.\</Path><Files /></Branch></Branches>")
            File.WriteAllText(settings & "TelteNex.xml", "<TelteNex><MRUCompany>Main</MRUCompany></TelteNex>")
            File.WriteAllText(azureFile, backEnd.Store & "/settings/")
            Try
                ' Not the closed files that the file types list's cleared selection would load.
                Assert.Equal({"Main: CC-1", "North: CC-1", "Main: CC-1"}, job.PickBranches("North", "Main"))
            Finally
                If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FindUwDocumentsListsTheDocumentsHoldingTheWords()
        Using backEnd As New BackEndStandIn(5800)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            ' A file of the underwriter with its buyer and lot, synced the README's way.
            Dim engine As New DbRoutines
            engine.InitializeCodebase(backEnd.DataPath)
            Dim files As New welteTix.CcMasterDAL(backEnd.DataPath, engine)
            Dim m = files.Initialize_Field_Values()
            m.UWCODE = "ORT"
            m.BNAMES = "Ann Smith"
            m.FILESTATUS = "O"
            m.ORDMADEDAT = Today.AddDays(-3)
            files.AddRecord(m, "CC-1")
            Dim properties As New welteTix.PropertyDAL(backEnd.DataPath, engine)
            Dim lot = properties.Initialize_Field_Values()
            lot.LOTNO = "4"
            properties.AddRecord(lot, "CC-1")
            engine.FinishCodebase()
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1")
            Dim archive = Path.Combine(backEnd.Company, "DATA", "ARCHIVE DOCUMENTS", "CC-1")
            Directory.CreateDirectory(archive)
            File.WriteAllText(Path.Combine(archive, "Commitment.rtf"), "{\rtf1\ansi Proposed insured: Ann Smith.\par}")
            File.WriteAllText(Path.Combine(archive, "Commitment draft.rtf"), "{\rtf1\ansi Not yet issued.\par}")
            ' A document of an extension the search doesn't load is passed over.
            File.WriteAllText(Path.Combine(archive, "Commitment.txt"), "Proposed insured: Ann Smith.")
            Using docx = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(Path.Combine(archive, "Commitment.docx"), DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                docx.AddMainDocumentPart().Document = New DocumentFormat.OpenXml.Wordprocessing.Document(New DocumentFormat.OpenXml.Wordprocessing.Body(
                    New DocumentFormat.OpenXml.Wordprocessing.Paragraph(New DocumentFormat.OpenXml.Wordprocessing.Run(New DocumentFormat.OpenXml.Wordprocessing.Text("Lot 4 of Bay Park.")))))
            End Using

            Dim found = job.FindUwDocuments(backEnd.Company, "ORT", "commitment")
            Assert.Equal({"", "CC-1 Commitment.docx", "CC-1 Commitment.rtf"}, found.OrderBy(Function(f) f)) ' no error
        End Using
    End Sub

    <Fact>
    Public Sub TheFileScreenShowsTheBuyersCashOfTheOldStatementAsAPositiveAmount()
        Using backEnd As New BackEndStandIn(7514)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim engine As New DbRoutines
            engine.InitializeCodebase(backEnd.DataPath)
            Dim files As New welteTix.CcMasterDAL(backEnd.DataPath, engine)
            Dim m = files.Initialize_Field_Values()
            m.SALESPRICE = 250000D
            Assert.True(files.AddRecord(m, "CC-1"))
            engine.FinishCodebase()
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1")
            ' A sale of 250,000 with no charges: line 303 (gross due less paid by the buyer) is cash from the buyer.
            Assert.Contains("303. Cash From Buyer: </strong>" & 250000D.ToString("C") & "<", job.FileInformation(backEnd.DataPath, "CC-1"))
        End Using
    End Sub

    <Fact>
    Public Sub ADocumentIsUploadedToTheFilesCloudFolder()
        Using storage As New Azurite(5812), backEnd As New BackEndStandIn(5813, storage.Port)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim deed = Path.Combine(backEnd.Store, "deed.pdf")
            File.WriteAllText(deed, "%PDF deed")
            Assert.Equal("deed.pdf", backEnd.Job(Of DashboardJob)().Upload(deed, 5, backEnd.Store))
        End Using
    End Sub

    <Fact>
    Public Sub ThePartsTheSyncSendsAsNothingKeepWhatWasStored()
        Using backEnd As New BackEndStandIn(5193)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            AddFile(backEnd, "CC-1", "O")
            Dim job = backEnd.Job(Of DashboardJob)()
            job.Sync(backEnd.DataPath, "CC-1")
            job.SendSellers("CC-1", "Smith")
            Assert.Equal({"Smith"}, job.Sellers("CC-1"))

            ' The sync (frmEscrowOffReport.SaveCCMaster) sends BSInfo as Nothing.
            job.Sync(backEnd.DataPath, "CC-1")
            Assert.Equal({"Smith"}, job.Sellers("CC-1"))
        End Using
    End Sub

End Class
