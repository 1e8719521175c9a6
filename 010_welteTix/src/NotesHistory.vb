' Shows the notes or documents history of one title-search order, choosing the partner service
' from partnerName when the form loads. The caller must fill the public fields before the form is
' shown. Each loader builds a request from those fields, posts it, reads back a JSON list and
' binds it to one of two Telerik grids, then resizes the columns. Four partners share the notes
' grid and a query-string POST that carries credentials in the body. TitleWave and SearchConnect
' use the documents grid, and the print handlers pick a grid by the same partnerName.
Imports System.Net
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Public Class NotesHistory

    ''' <summary>
    ''' Caller-supplied values. Index 0 is sent as ClientNo and index 1 is the file number used in
    ''' the caption and print header. At least two entries are needed, or Load throws before it
    ''' reaches its Try.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Its userName is sent in the four notes query strings and as emailID in the TitleWave body.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' Sent URI-escaped as orderID in the notes queries, as orderID in the TitleWave body, and as
    ''' TitleSearchID for SearchConnect.
    ''' </summary>
    Public orderId As String = String.Empty
    ''' <summary>
    ''' Supplies the user name and password that the four notes loaders write as the JSON body. If
    ''' it is Nothing, those loaders raise a null reference, which is caught and shown in a message
    ''' box.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    Public collabPassword As String = String.Empty
    Public partnerName As String = String.Empty
    Public isXChangeClient As Boolean
    ''' <summary>
    ''' Narrowed with CShort for TitleWave, so a value outside -32768..32767 raises an
    ''' OverflowException there, which is caught and shown.
    ''' </summary>
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0

    Private Sub NotesHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Built outside the Try, so a short args array or an unset partnerName surfaces here
        ' rather than being caught below.
        Me.Text = "Services Gateway - Title Search Notes (" & partnerName & ") - " & args(1).Trim
        Using New WaitCursor
            Try
                ' Matches exact strings. A name with no matching case loads nothing and leaves
                ' both grids at their designer visibility.
                Select Case partnerName
                    Case "OldRepublicTitleSearch"
                        uxNotesGridView.Visible = True
                        uxTitleSearchDocumentsGridView.Visible = False
                        GetNotesOldRepublic()
                    Case "IndependenceTitleSearch"
                        uxNotesGridView.Visible = True
                        uxTitleSearchDocumentsGridView.Visible = False
                        GetNotesIndependence()
                    Case "FirstNationalTitleSearch"
                        uxNotesGridView.Visible = True
                        uxTitleSearchDocumentsGridView.Visible = False
                        GetNotesFirstNational()
                    Case "WestcorTitleSearch"
                        uxNotesGridView.Visible = True
                        uxTitleSearchDocumentsGridView.Visible = False
                        GetNotesWestcor()
                    Case "TitleWave"
                        uxNotesGridView.Visible = False
                        uxTitleSearchDocumentsGridView.Visible = True
                        GetNotesDocsTitleWave()
                    Case "SearchConnect"
                        ' Replaces the caption set above with a fixed label, and hides both print
                        ' buttons for this partner.
                        Me.Text = "Services Gateway - Title Search Notes (SearchCONNECT) - " + args(1).Trim
                        uxPrint.Visible = False
                        uxPrintPreview.Visible = False
                        uxNotesGridView.Visible = False
                        uxTitleSearchDocumentsGridView.Visible = True
                        GetNotesDocsInvestors()
                End Select
            Catch ex As Exception
            End Try
        End Using
    End Sub

    Private Sub GetNotesDocsTitleWave()
        Dim request As WebRequest = Nothing
        Try
            ' Unlike the notes loaders, everything goes in the JSON body rather than the query
            ' string.
            request = WebRequest.Create(MakeRequestPath("Title/TitleWave/RequestContent"))
            request.Method = "POST"
            ' Timeout is in milliseconds, so a request that gets no response within 60 seconds
            ' throws and is reported through the Catch.
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim psc As New TWNotesDocumentsRequest
            psc.FileNo = args(1).Trim
            psc.ClientNo = args(0).Trim
            psc.emailID = creds.userName
            ' CShort throws on overflow instead of truncating.
            psc.ClientID = CShort(clientId)
            psc.ccMasterID = ccMasterId
            psc.orderID = orderId
            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
            ' Raises the serializer's default length limit so that large document listings can be
            ' serialized and deserialized.
            serializer.MaxJsonLength = Int32.MaxValue

            Dim json As String = serializer.Serialize(psc)
            Dim postBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

            ' ContentLength has to be set before GetRequestStream is opened, because the request
            ' headers are sent when the stream opens.
            request.ContentLength = postBytes.Length
            Using requestStream As System.IO.Stream = request.GetRequestStream()
                requestStream.Write(postBytes, 0, postBytes.Length)
            End Using

            Dim myTitleSearchResults As List(Of TWTitleSearchContent) = New List(Of TWTitleSearchContent)()
            ' GetResponse throws a WebException on an error status, which skips binding and goes
            ' to the message box.
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim objResponse = reader.ReadToEnd()
                myTitleSearchResults = serializer.Deserialize(Of List(Of TWTitleSearchContent))(objResponse)
            End Using

            ' Rows whose checked cell text starts with "ERROR:" are painted red. The True argument
            ' applies the colour to the whole row, not just the cell.
            Dim errorRowColor As New ConditionalFormattingObject("ErrorRecords", ConditionTypes.StartsWith, "ERROR:", "", True)
            errorRowColor.RowForeColor = Color.Red
            ' Index 3 is the fourth grid column, so the designer grid must have at least four
            ' columns.
            uxTitleSearchDocumentsGridView.Columns(3).ConditionalFormattingObjectList.Add(errorRowColor)

            uxTitleSearchDocumentsGridView.DataSource = myTitleSearchResults

            ResizeGridColumns(uxTitleSearchDocumentsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one goes through CallBrariZaAPI with Newtonsoft
    ''' serialization.
    ''' </summary>
    Private Sub GetNotesDocsInvestors()
        Try
            ' The anonymous type serializes with the property names exactly as written, for
            ' example
            ' {"ClientID":5,"CCMasterID":9,"TitleSearchID":"A1","UpdateType":"Notes/Docs"}.
            Dim psc = New With {.ClientID = clientId, .CCMasterID = ccMasterId, .TitleSearchID = orderId, .UpdateType = "Notes/Docs"}
            Dim myTitleSearchResults As List(Of ccLink.TitleSearchContent) = New List(Of ccLink.TitleSearchContent)()
            ' The inner Try keeps a failed call from stopping the column setup. After the message,
            ' the grid binds to the empty list created above.
            Try
                myTitleSearchResults = JsonConvert.DeserializeObject(Of List(Of ccLink.TitleSearchContent))(
                    CallBrariZaAPI(WebMethods.POSTMethod, "Client/TitleSearch/Investors/GetHistory", JsonConvert.SerializeObject(psc)))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            ' Adjusts the shared documents grid for this partner's reply, which has no status to
            ' show and carries its date in CreatedDateTime.
            uxTitleSearchDocumentsGridView.Columns.Item("Status").IsVisible = False
            uxTitleSearchDocumentsGridView.Columns.Item("dateAdded").FieldName = "CreatedDateTime"
            uxTitleSearchDocumentsGridView.DataSource = myTitleSearchResults
            ResizeGridColumns(uxTitleSearchDocumentsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub GetNotesOldRepublic()
        Try
            Dim request As WebRequest
            ' Each value is escaped with QueryValue so that characters such as & or spaces in the
            ' order or user name cannot split the query string.
            request = WebRequest.Create(MakeRequestPath($"TitleSearch/oldRepublic/getOrderNotesForOldRepublicTitleSearchOrder?ClientID={clientId}&CCMasterID={ccMasterId}&orderID={QueryValue(orderId)}&telteNexEmailID={QueryValue(creds.userName)}"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' The collaboration credentials travel in the POST body, not in the URL.
            WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim myTitleSearchResults As List(Of OldRepublicTitleSearchNotes)
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim objResponse = reader.ReadToEnd()
                myTitleSearchResults = serializer.Deserialize(Of List(Of OldRepublicTitleSearchNotes))(objResponse)
            End Using
            ' With auto-generation off, only the designer-defined columns appear, and reply
            ' properties with no matching column are ignored.
            uxNotesGridView.AutoGenerateColumns = False
            ' Clearing the source first makes the grid rebind fully even when a list was already
            ' bound.
            uxNotesGridView.DataSource = Nothing
            uxNotesGridView.DataSource = myTitleSearchResults

            ResizeGridColumns(uxNotesGridView)

        Catch ex As Exception
            ' Errors here are shown to the user in a message box.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub GetNotesFirstNational()
        Try
            Dim request As WebRequest
            ' Follows the same request, parse and bind sequence as the loader above, against its
            ' own endpoint.
            request = WebRequest.Create(MakeRequestPath($"TitleSearch/FirstNational/getOrderNotesForFirstNationalTitleSearchOrder?ClientID={clientId}&CCMasterID={ccMasterId}&orderID={QueryValue(orderId)}&telteNexEmailID={QueryValue(creds.userName)}"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim myTitleSearchResults As List(Of OldRepublicTitleSearchNotes)
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim objResponse = reader.ReadToEnd()
                myTitleSearchResults = serializer.Deserialize(Of List(Of OldRepublicTitleSearchNotes))(objResponse)
            End Using
            uxNotesGridView.AutoGenerateColumns = False
            uxNotesGridView.DataSource = Nothing
            uxNotesGridView.DataSource = myTitleSearchResults

            ResizeGridColumns(uxNotesGridView)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub GetNotesIndependence()
        Try
            Dim request As WebRequest
            ' Same sequence as the other notes loaders, but the reply is read into this partner's
            ' note type.
            request = WebRequest.Create(MakeRequestPath($"TitleSearch/independence/getOrderNotesForIndependenceTitleSearchOrder?ClientID={clientId}&CCMasterID={ccMasterId}&orderID={QueryValue(orderId)}&telteNexEmailID={QueryValue(creds.userName)}"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim myTitleSearchResults As List(Of IndependenceTitleSearchNotes)
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim objResponse = reader.ReadToEnd()
                myTitleSearchResults = serializer.Deserialize(Of List(Of IndependenceTitleSearchNotes))(objResponse)
            End Using
            uxNotesGridView.AutoGenerateColumns = False
            uxNotesGridView.DataSource = Nothing
            uxNotesGridView.DataSource = myTitleSearchResults

            ResizeGridColumns(uxNotesGridView)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub GetNotesWestcor()
        Try
            Dim request As WebRequest
            ' Same sequence again, with this partner's endpoint and note type.
            request = WebRequest.Create(MakeRequestPath($"TitleSearch/Westcor/getOrderNotesForWestcorTitleSearchOrder?ClientID={clientId}&CCMasterID={ccMasterId}&orderID={QueryValue(orderId)}&telteNexEmailID={QueryValue(creds.userName)}"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim myTitleSearchResults As List(Of WestcorTitleSearchNotes)
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim objResponse = reader.ReadToEnd()
                myTitleSearchResults = serializer.Deserialize(Of List(Of WestcorTitleSearchNotes))(objResponse)
            End Using
            uxNotesGridView.AutoGenerateColumns = False
            uxNotesGridView.DataSource = Nothing
            uxNotesGridView.DataSource = myTitleSearchResults

            ResizeGridColumns(uxNotesGridView)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub uxPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxPrintPreview.Click
        ' Opens a non-modal preview of whichever grid the partner uses. Names not listed produce
        ' no preview.
        Dim document As New Telerik.WinControls.UI.RadPrintDocument()
        document.LeftHeader = "File Number : " & args(1)
        Select Case partnerName
            Case "OldRepublicTitleSearch", "IndependenceTitleSearch", "WestcorTitleSearch", "FirstNationalTitleSearch", "Investors", "SearchConnect"
                document.AssociatedObject = uxNotesGridView
                Dim dialog As New RadPrintPreviewDialog(document)
                dialog.Show()
            Case "TitleWave"
                document.AssociatedObject = uxTitleSearchDocumentsGridView
                Dim dialog As New RadPrintPreviewDialog(document)
                dialog.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Notes partners print straight to the default printer. TitleWave first asks for a printer and
    ''' prints only when the dialog returns OK.
    ''' </summary>
    Private Sub uxPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxPrint.Click
        Dim document As New Telerik.WinControls.UI.RadPrintDocument()
        document.LeftHeader = "File Number : " & args(1)
        Select Case partnerName
            Case "OldRepublicTitleSearch", "IndependenceTitleSearch", "WestcorTitleSearch", "FirstNationalTitleSearch"
                document.AssociatedObject = uxNotesGridView
                document.Print()
            Case "TitleWave"
                document.AssociatedObject = uxTitleSearchDocumentsGridView
                Dim dialog = New PrintDialog()
                If dialog.ShowDialog() = DialogResult.OK Then
                    document.PrinterSettings = dialog.PrinterSettings
                    document.Print()
                End If
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escapes one query-string value, returning an empty string for Nothing. For example, "A&amp;B
    ''' 1" becomes "A%26B%201".
    ''' </summary>
    Private Shared Function QueryValue(ByVal value As String) As String
        If value Is Nothing Then
            Return String.Empty
        End If
        Return Uri.EscapeDataString(value)
    End Function

End Class
