''' <summary>
''' 010's screens that read the back end when they open, through its stand-in: the invoice and file
''' report (ccBillingReport: the client's files ordered between two dates) and DocuSign's accounts.
''' </summary>
<Collection("Forms")>
Public Class ReportsTests

    ''' <summary>
    ''' ReportsJob derives from MarshalByRefObject, so an instance made in another application
    ''' domain is used here through a proxy and its methods run in that domain, against the back end
    ''' that domain is configured for.
    ''' </summary>
    Public Class ReportsJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Every file gets the street 1 Elm St, so report rows differ only by number and status.
        ''' Client number 1007 is the clientNo that FileReport gives the form.
        ''' </summary>
        Public Sub SaveFile(fileNo As String, ordered As Date, status As String)
            Using c As New welteTix.ccLink.TelteNexClient
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {
                    .CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo, .ORDMADEDAT = ordered, .FILESTATUS = status},
                    .[Property] = {New welteTix.ccLink.PROPERTY With {.PROPSTREET = "1 Elm St"}}})
            End Using
        End Sub

        ''' <summary>The report's months, then its files (number, status, street) for the dates given.</summary>
        Public Function FileReport(from As Date, thru As Date) As String()
            Using form As New welteTix.ccBillingReport With {.clientNo = "1007"}
                ' The Load handler is called directly, without showing the form; it fills the
                ' invoicing drop-down and the date pickers before the pickers are set.
                Invoke(form, "ccBillingReport_Load", form, EventArgs.Empty)
                For Each picker In {"uxNotificationFromDate", "uxNotificationThruDate"}
                    ' Mono's picker gives its text only once it has a window, as on its shown page.
                    Invoke(Member(form, picker), "CreateHandle")
                    ' The value is set only after CreateHandle, so the picker's text holds the
                    ' date the report reads. The name decides which date it gets: "From" takes
                    ' from, the other takes thru.
                    CType(Member(form, picker), Telerik.WinControls.UI.RadDateTimePicker).Value = If(picker.Contains("From"), from, thru)
                Next
                Invoke(form, "uxRunReport_Click", form, EventArgs.Empty)
                ' The files come from the grid's DataSource, a BindingList of
                ' OpenFilesReportByClientResponse, not from the painted rows.
                Dim rows = CType(CType(Member(form, "uxFileGrid"), Telerik.WinControls.UI.RadGridView).DataSource, ComponentModel.BindingList(Of welteTix.OpenFilesReportByClientResponse))
                Dim months = CType(Member(form, "uxInvoicingDropDown"), Telerik.WinControls.UI.RadDropDownList).Items.Select(Function(i) i.Text)
                ' With 5/1/2024 to 5/31/2024, CC-1 (ordered 5/2) and CC-2 (5/20) are listed and
                ' CC-3 (7/1) is not. Status O reads back as Opened and P as Closed.
                Return {String.Join(",", months), String.Join(",", rows.Select(Function(r) $"{r.ccmaster.FILENO} {r.ccmaster.FILESTATUS} {r.prop.PROPSTREET}"))}
            End Using
        End Function

        Public Function DocuSignAccounts() As String
            Using form As New welteTix.DocuSign With {.clientId = 7, .fileNo = "CC-1", .creds = New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com"}}
                Invoke(form, "DocuSign_Load", form, EventArgs.Empty)
                ' The form loads its accounts on a BackgroundWorker. Pumping messages lets the
                ' worker's completion, which is posted to this thread, run before the drop-down is
                ' read.
                While CType(Member(form, "_ordersThread"), ComponentModel.BackgroundWorker).IsBusy
                    Application.DoEvents()
                End While
                Dim accounts = CType(Member(form, "uxDocuSignAccount"), Telerik.WinControls.UI.RadDropDownList)
                Return String.Join(",", accounts.Items.Select(Function(i) $"{i.Text} {i.Value}"))
            End Using
        End Function
    End Class

    <Fact>
    Public Sub TheFileReportListsTheClientsFilesOrderedBetweenTheDates()
        Using backEnd As New BackEndStandIn(5197)
            ' This record ties ClientId 7 to ClientNo 1007, the number the report's saved files
            ' are filed under.
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"" }")
            Dim job = backEnd.Job(Of ReportsJob)()
            job.SaveFile("CC-1", #5/2/2024#, "O")
            job.SaveFile("CC-2", #5/20/2024#, "P")
            job.SaveFile("CC-3", #7/1/2024#, "O")
            Assert.Equal({"Current Month Preview", "CC-1 Opened 1 Elm St,CC-2 Closed 1 Elm St"}, job.FileReport(#5/1/2024#, #5/31/2024#))
        End Using
    End Sub

    <Fact>
    Public Sub DocuSignListsTheClientsAccounts()
        Using backEnd As New BackEndStandIn(5198)
            backEnd.Put("docusignaccounts", "1", "{ ""ClientID"": 7, ""AccountID"": ""acc-1"", ""AccountName"": ""Main office"" }")
            backEnd.Put("docusignaccounts", "2", "{ ""ClientID"": 8, ""AccountID"": ""acc-2"", ""AccountName"": ""Elsewhere"" }")
            ' Of the two accounts stored, only the one with ClientID 7 matches the form's clientId
            ' of 7, so a single "name id" item comes back.
            Assert.Equal("Main office acc-1", backEnd.Job(Of ReportsJob)().DocuSignAccounts())
        End Using
    End Sub

End Class
