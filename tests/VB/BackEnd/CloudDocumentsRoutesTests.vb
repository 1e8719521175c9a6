Imports IxmeFen

''' <summary>
''' More routes of the back end the suite's callers read that its stand-in left unanswered: 013's cloud
''' documents (Speed Text's attachment).
''' </summary>
<Collection("Forms")>
Public Class CloudDocumentsRoutesTests

    Public Class CloudDocumentsJob
        Inherits IxmeFenRoutesTests.IxmeFenJob

        ''' <summary>Closing file CC-1 of client 1007 in the back end; its CCMasterID.</summary>
        Public Function SaveFile() As Long
            Using c As New welteTix.ccLink.TelteNexClient
                c.SaveFullFile("CC-1", "1007", New welteTix.ccLink.FullFile With {
                    .CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = "CC-1"}})
                Return c.GetCCMasterIdByClientIdAndFileNo(7, "CC-1")
            End Using
        End Function

        ''' <summary>Speed Text's cloud attachment: the first document checked in the dialog; its name and bytes.</summary>
        Public Function CloudAttachment() As String
            Using form As New CloudDocs With {.CallingPage = "SpeedText", .docExtn = {"pdf"}.ToList()}
                Invoke(form, "CloudDocs_Load", form, EventArgs.Empty)
                CType(Member(form, "lstCloudDocs"), Telerik.WinControls.UI.RadCheckedListBox).Items(0).CheckState = Telerik.WinControls.Enumerations.ToggleState.On
                Invoke(form, "btnSend_Click", form, EventArgs.Empty)
                Return form.SelectedDocs(0).documentName & " " & Text.Encoding.UTF8.GetString(Convert.FromBase64String(form.SelectedDocs(0).documentBase64))
            End Using
        End Function
    End Class

    <Fact>
    Public Sub SpeedTextAttachesACloudDocumentsBytes()
        Using storage As New Azurite(5741), backEnd As New BackEndStandIn(5742, storage.Port)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of CloudDocumentsJob)()
            job.Start(backEnd.Company)
            Dim ccMasterId = job.SaveFile()
            backEnd.Put("documents", "1", $"{{ ""DocumentID"": 1, ""ClientID"": 7, ""CCMasterId"": {ccMasterId}, ""DocumentName"": ""deed.pdf"", ""DocumentExtn"": ""pdf"", ""FileSize"": 9 }}")
            Dim deed = Path.Combine(backEnd.Store, "deed.pdf")
            File.WriteAllText(deed, "%PDF deed")
            storage.Upload($"7/{ccMasterId}/deed.pdf", deed)
            Assert.Equal("deed.pdf %PDF deed", job.CloudAttachment())
            job.Finish()
        End Using
    End Sub

End Class
