' A dialog for one signing order that either sends a note or cancels the order, chosen by Command.
' Loading sets the button caption and fetches the order's prior notes into the grid. Picking a
' grid row copies its note into the text box. Submit posts the text box contents to the note or
' cancel endpoint, then closes on success. Callers must set Command, args, orderId and creds
' before the form loads, because loading already reads them.
Imports Telerik.WinControls.UI

Public Class NotaryLoopCancel

    ''' <summary>
    ''' "Note" selects note mode; any other value, including the empty default, selects cancel mode
    ''' for both the caption and the endpoint.
    ''' </summary>
    Public Command As String = String.Empty
    ''' <summary>
    ''' GetPriorNotes reads args(0) as the client number and args(1) as the file number, so at least
    ''' two elements are needed.
    ''' </summary>
    Public args As String()
    Public errorDesc As String = "**ERROR**"
    Public orderId As String
    ''' <summary>
    ''' Both requests trim userName and send it as emailID, so this must be set before load and
    ''' before submit.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing

    Private Sub NotaryLoopCancel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try

                If Command = "Note" Then
                    uxSubmitButton.Text = "Send Note"
                Else
                    uxSubmitButton.Text = "Cancel Order"
                End If

                ' The request is synchronous and may block for up to the 60-second timeout while
                ' the wait cursor shows.
                GetPriorNotes()
            Catch ex As Exception
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Always asks for requestType "Note", whatever Command is, so both modes list the same prior
    ''' notes.
    ''' </summary>
    Private Sub GetPriorNotes()
        Dim WebReq As System.Net.WebRequest
        Dim WebResp As System.Net.WebResponse
        Try
            WebReq = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLGetOrderDataByOrderID"))

            WebReq.Method = "POST"
            WebReq.Timeout = 60000
            WebReq.ContentType = "application/json"

            Dim getPriorNotesRequest As New NLSubmitSigningOrderRequest

            getPriorNotesRequest.ClientNo = args(0)
            getPriorNotesRequest.fileNo = args(1).Trim
            getPriorNotesRequest.emailID = creds.userName.Trim
            getPriorNotesRequest.OrderID = orderId
            getPriorNotesRequest.requestType = "Note"

            Dim JsonData As String
            Dim javaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer()
            ' The same serializer also parses the response and each history entry, so the raised
            ' limit covers large histories too.
            javaScriptSerializer.MaxJsonLength = Integer.MaxValue
            JsonData = javaScriptSerializer.Serialize(getPriorNotesRequest)

            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(JsonData)
            ' ContentLength is the UTF-8 byte count, not the character count: a note "é" is 1
            ' character but 2 bytes.
            WebReq.ContentLength = byteArray.Length

            Using dataStream As System.IO.Stream = WebReq.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Dim Response As NLOrderContentResponse

            WebResp = WebReq.GetResponse()
            Using sr As New System.IO.StreamReader(WebResp.GetResponseStream())
                Dim responseStr As String = sr.ReadToEnd()
                Response = javaScriptSerializer.Deserialize(Of NLOrderContentResponse)(responseStr)

            End Using

            If Response.success Then
                Dim orderHist As New List(Of NLOrderHistory)
                ' Each entry's requestContent is itself a JSON string; only its order_note is
                ' kept, next to the entry's creation time.
                For Each hist In Response.orderHistory
                    Dim singleOrder As New NLOrderHistory
                    singleOrder.createdDateTime = hist.createdDateTime
                    singleOrder.requestContent = javaScriptSerializer.Deserialize(Of NLOrderNote)(hist.requestContent).order_note
                    orderHist.Add(singleOrder)
                Next

                ' Only the columns defined on the grid are shown.
                Me.uxOrderHistoryGridView.AutoGenerateColumns = False
                Me.uxOrderHistoryGridView.DataSource = orderHist

                ' Binding can make the first row current, so this leaves no row selected until the
                ' user picks one.
                If Me.uxOrderHistoryGridView.CurrentRow IsNot Nothing Then Me.uxOrderHistoryGridView.CurrentRow.IsCurrent = False

                HelperFunctions.ResizeGridColumns(Me.uxOrderHistoryGridView)

            Else
                ' On an unsuccessful response, the grid stays unbound and only the server's
                ' message is shown.
                MessageBox.Show("Error getting the prior order info" & vbCrLf & Response.ErrorMessage)
            End If

        Catch ex As Exception
            ' Failures are written to the console and shown to the user, and the grid stays empty.
            Console.WriteLine(ex.Message)
            MessageBox.Show("Error getting the prior order info" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The endpoint and success text depend on Command, but the body has the same shape in both
    ''' modes.
    ''' </summary>
    Private Sub uxSubmitButton_Click(sender As Object, e As EventArgs) Handles uxSubmitButton.Click
        If uxInstructionsTextBox.Text = String.Empty Then
            MessageBox.Show("Please enter notes")
        Else
            Dim WebResp As System.Net.WebResponse
            Using New WaitCursor
                Try
                    Dim WebReq As System.Net.WebRequest
                    Dim resultMessage As String
                    If Command = "Note" Then
                        WebReq = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLSubmitNote"))
                        resultMessage = "Note submitted successfully to Notary"
                    Else
                        WebReq = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLCancelSigningOrder"))
                        resultMessage = "Signing order Cancellation submitted to Notary"
                    End If

                    WebReq.Method = "POST"
                    WebReq.Timeout = 60000
                    WebReq.ContentType = "application/json"
                    ' Both modes send this request type, carrying emailID, orderid and the trimmed
                    ' note.
                    Dim NLCancelSigningOrderRequest As New NLCancelSigningOrderRequest

                    NLCancelSigningOrderRequest.emailID = creds.userName.Trim
                    NLCancelSigningOrderRequest.orderid = orderId
                    NLCancelSigningOrderRequest.order_note = Me.uxInstructionsTextBox.Text.Trim

                    Dim JsonData As String
                    Dim javaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer()
                    javaScriptSerializer.MaxJsonLength = Integer.MaxValue
                    JsonData = javaScriptSerializer.Serialize(NLCancelSigningOrderRequest)

                    Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(JsonData)
                    WebReq.ContentLength = byteArray.Length

                    Using dataStream As System.IO.Stream = WebReq.GetRequestStream()
                        dataStream.Write(byteArray, 0, byteArray.Length)
                    End Using

                    Dim Response As Response

                    WebResp = WebReq.GetResponse()
                    Using sr As New System.IO.StreamReader(WebResp.GetResponseStream())
                        Dim responseStr As String = sr.ReadToEnd()
                        Response = javaScriptSerializer.Deserialize(Of Response)(responseStr)

                    End Using

                    ' Only success closes the form; on failure it stays open with the text kept,
                    ' so the user can resubmit.
                    If Response.success Then
                        MessageBox.Show(resultMessage)
                        Me.Close()
                    Else
                        If Command = "Note" Then
                            MessageBox.Show(Response.ErrorMessage)
                        Else
                            MessageBox.Show(Response.ErrorMessage)
                        End If
                    End If

                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Only empties the text box; the grid and its selection are unchanged.
    ''' </summary>
    Private Sub uxClearButton_Click(sender As Object, e As EventArgs) Handles uxClearButton.Click
        uxInstructionsTextBox.Text = String.Empty
    End Sub

    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the second cell (index 1) of the newly current row into the text box, so a prior note
    ''' can be edited and resent; with no current row, the box is cleared.
    ''' </summary>
    Private Sub uxOrderHistoryGridView_SelectionChangedEventArgs(sender As Object, e As CurrentRowChangedEventArgs) Handles uxOrderHistoryGridView.CurrentRowChanged
        If e.CurrentRow Is Nothing Then
            uxInstructionsTextBox.Text = String.Empty
            Return
        End If
        uxInstructionsTextBox.Text = e.CurrentRow.Cells(1).Value
    End Sub
End Class
