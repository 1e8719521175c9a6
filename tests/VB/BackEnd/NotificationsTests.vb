''' <summary>
''' Notifications sent by 010 (HelperFunctions.SendNotification, as the buyer/seller import sends them)
''' and the dashboard's notification list and history (009 MainForm1), through the back end's stand-in; the history
''' when the back end's answer is empty.
''' </summary>
<Collection("Forms")>
Public Class NotificationsTests

    ''' <summary>
    ''' Inheriting MarshalByRefObject lets backEnd's job be called from the test across application
    ''' domains.
    ''' </summary>
    Public Class NotificationsJob
        Inherits MarshalByRefObject

        Public Sub Send(clientId As Integer, ccMasterId As Long, type As String, title As String)
            ' The argument order here differs from Send's: message text (title plus " message"),
            ' title, master id, type, client id.
            welteTix.HelperFunctions.SendNotification(title & " message", title, ccMasterId, type, clientId)
        End Sub

        ''' <summary>The count LoadInitialNotifications gives, the titles it lists, and the history of one type.</summary>
        Public Function Dashboard(clientId As Integer, type As String) As String()
            Using form As New welviLix.MainForm1
                ' _clientId is set before LoadInitialNotifications, which also gets the id as an
                ' argument; the value Invoke returns is kept as the count.
                SetMember(form, "_clientId", clientId)
                Dim count = Invoke(form, "LoadInitialNotifications", clientId)
                Dim chat = CType(Member(form, "rcNotifications"), Telerik.WinControls.UI.RadChat)
                ' Each chat item's author name is read as a notification title, as the test's
                ' expected titles show.
                Dim titles = chat.ChatElement.MessagesViewElement.Items.Select(Function(i) i.Message.Author.Name).ToArray()

                Dim types = CType(Member(form, "uxNotificationTypes"), Telerik.WinControls.UI.RadDropDownList)
                ' The type list comes straight from the GetDashboardNotificationTypes call, so
                ' every type sent (Add,Update in the test) is listed and can be selected.
                types.DataSource = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of String))(welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod, "CCData/GetDashboardNotificationTypes", ""))
                types.SelectedValue = type
                Dim statuses = CType(Member(form, "uxItemStatus"), Telerik.WinControls.UI.RadDropDownList)
                statuses.DisplayMember = "Value"
                statuses.ValueMember = "Value"
                ' A one-entry dictionary bound with Value as both display and value member leaves
                ' the status filter at All.
                statuses.DataSource = New Dictionary(Of String, String) From {{"", "All"}}
                ' The range runs from yesterday through today, so notifications sent moments
                ' earlier fall inside it.
                CType(Member(form, "uxNotificationFromDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = Today.AddDays(-1)
                CType(Member(form, "uxNotificationThruDate"), Telerik.WinControls.UI.RadDateTimePicker).Value = Today
                Invoke(form, "uxNotifictionRun_Click", form, EventArgs.Empty)
                ' Titles are sorted so their order of arrival doesn't matter; the last entry is
                ' the history label's text.
                Return {CStr(count), String.Join(",", titles.OrderBy(Function(t) t)), String.Join(",", CType(types.DataSource, List(Of String))),
                        CType(Member(form, "lblHIstoryCount"), Control).Text}
            End Using
        End Function

        ''' <summary>The history's total after Run, with All statuses.</summary>
        Public Function HistoryTotal() As String
            Using form As New welviLix.MainForm1
                ' Only the status filter is set here; the client id and the date range stay as the
                ' form leaves them.
                Dim statuses = CType(Member(form, "uxItemStatus"), Telerik.WinControls.UI.RadDropDownList)
                statuses.DisplayMember = "Value"
                statuses.ValueMember = "Value"
                statuses.DataSource = New Dictionary(Of String, String) From {{"", "All"}}
                Invoke(form, "uxNotifictionRun_Click", form, EventArgs.Empty)
                Return CType(Member(form, "lblHIstoryCount"), Control).Text
            End Using
        End Function
    End Class

    <Fact>
    Public Sub SentNotificationsAreListedForTheirClientAndByType()
        Using backEnd As New BackEndStandIn(5194)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"", ""ShowNotification"": true }")
            Dim job = backEnd.Job(Of NotificationsJob)()
            job.Send(7, 1, "Add", "Buyer added")
            job.Send(7, 1, "Update", "Seller updated")
            job.Send(8, 2, "Update", "Other office")

            ' Client 8's notification is left out, so client 7 counts 2, and the Update history
            ' holds one: "Total : 1".
            Assert.Equal({"2", "Buyer added,Seller updated", "Add,Update", "Total : 1"}, job.Dashboard(7, "Update"))
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyHistoryAnswerListsNoNotifications()
        ' EmptyAnswers and BackEndDomain both get the number 5811, and the history run then totals
        ' 0.
        Using listener = EmptyAnswers(5811), backEnd As New BackEndDomain(5811, False)
            Assert.Equal("Total : 0", backEnd.Job(Of NotificationsJob)().HistoryTotal())
        End Using
    End Sub

End Class
