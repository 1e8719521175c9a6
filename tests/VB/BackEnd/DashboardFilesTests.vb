Imports CALMENO.DAL.DBF

''' <summary>
''' The dashboard's file list (009 MainForm1.GetOpenFiles) over the files that 010's sync (ccData code 0)
''' saved in the back end's stand-in, and the sync's saves that send some parts as Nothing.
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

        Public Function Sellers(fileNo As String) As String()
            Using c As New welteTix.ccLink.TelteNexClient
                Return c.GetBSInfoByCCMasterID(7, c.GetCCMasterIdByClientIdAndFileNo(7, fileNo)).Select(Function(b) b.BSLASTNAME.Trim()).ToArray()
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
