' Fetches the partner's order types for the current file and fills the order-type dropdown, starts
' the background load of title-search documents, and handles the submit button by warning about
' existing orders and then dispatching to a partner-specific submit method. Every web call is
' synchronous on the UI thread with a 60-second timeout, and errors are shown in message boxes.
' GetTheFundOrderTypes and SubmitBeaconOrder first set the shared ErrorDesc field to the success
' marker and change it to an error marker on failure. After a Beacon order is recorded, the form
' is reset and the document list is reloaded through GetTitleSearchOrders.
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports welteTix.Models
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Net
Imports System.IO
Imports System.Text
Imports DTI.ImageMan
Imports dalreZa.Common

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Partner Order Types"
    Private Sub GetTheFundOrderTypes()
        Dim request As WebRequest

        ' ErrorDesc ends as "**SUCCESS**" only if neither failure branch below overwrites it.
        ErrorDesc = "**SUCCESS**"

        Try

            request = WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/TheFundGetProductsForFipsCountyWithVendor"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' Args(0) and Args(1) must both exist. A short Args array throws here, and the Catch
            ' block reports it as a load failure.
            Dim criteria = New With {.FileNo = Args(1).Trim(), .ClientNo = Args(0), .emailID = Creds.userName}

            Dim js As New System.Web.Script.Serialization.JavaScriptSerializer() With {.MaxJsonLength = Int32.MaxValue}

            Dim json As String = js.Serialize(criteria)
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

            ' Set the ContentLength property Of the WebRequest.
            request.ContentLength = bytes.Length
            ' Get the request stream.
            Using dataStream As System.IO.Stream = request.GetRequestStream()
                ' Write the data to the request stream.
                dataStream.Write(bytes, 0, bytes.Length)
            End Using

            Dim orderTypeResponse As Object = New Object()

            Using reader As New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim responseJson As String = reader.ReadToEnd()

                ' In VB these literals are a backslash followed by r or n, not control characters.
                ' They strip escaped line breaks from JSON string values, so "a\r\nb" arrives as
                ' "ab".
                responseJson = responseJson.Replace("\r", "")
                responseJson = responseJson.Replace("\n", "")

                ' Deserializing to Object yields a dictionary for a JSON object, so the lookups
                ' below are late-bound. A missing "success" key throws and is handled by the Catch
                ' block.
                orderTypeResponse = js.Deserialize(Of Object)(responseJson)
            End Using

            If orderTypeResponse("success") = True Then

                uxOrderTypesDropDown.DisplayMember = "Value"
                uxOrderTypesDropDown.ValueMember = "Key"

                uxOrderTypesDropDown.DataSource = orderTypeResponse("products") 'This is an array of key value pairs. The "Value" is the display value.

                ' A successful load hides the priority checkbox and shows the search-from date
                ' controls instead.
                uxHighPriority.Visible = False

                uxSearchFromDateLabel.Visible = True
                uxSearchFromDatePicker.Visible = True

            Else
                MessageBox.Show("Could Not load Order Types" & vbCrLf & orderTypeResponse("ErrorMessage"))
                ErrorDesc = "**Error**"

            End If


        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" + vbCrLf + ex.Message)
            ErrorDesc = "**Error**"

        End Try

    End Sub

#End Region

#Region "Get Title Search Documents"
    Private Sub GetTitleSearchOrders()
        ' Partners in this list load through TitleSearchDocsThread and all others through
        ' ChangeDocsThread. Either BackgroundWorker throws if it is started while already busy.
        Select Case Partner
            Case "RedVisionTitleSearch", "WestcorTitleSearch", "TheFund", "OldRepublicTitleSearch", "IndependenceTitleSearch"

                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                TitleSearchDocsThread.RunWorkerAsync()

            Case Else
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                ChangeDocsThread.RunWorkerAsync()

        End Select

    End Sub
#End Region

#Region "Submit Title Search Order"
    Private Sub uxGetTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetTitleSearchButton.Click
        ' The service is queried only when the grid is empty. With rows present, the local grid
        ' alone triggers the warning.
        If uxTitleSearchDocumentsGridView.Rows.Count > 0 Then
            Dim result = MessageBox.Show(Me, "There is already a title search ordered with this underwriter. Do you want To order another?", "Already Ordered", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.No Then
                Return
            End If
        Else
            Using ccl As New TelteNexClient
                Dim TitleSearchQueue As List(Of tblTitleSearch) = ccl.GetTitleSearchesByCCMasterID(CcMasterId, ClientId).ToList

                If TitleSearchQueue IsNot Nothing AndAlso TitleSearchQueue.Count > 0 Then
                    Dim result = MessageBox.Show(Me, "There is already a title search ordered with this or another underwriter. Do you want To order another?", "Already Ordered", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If result = DialogResult.No Then
                        Return
                    End If
                End If
            End Using
        End If

        ' The button is disabled while the chosen submit method runs and re-enabled once it
        ' returns.
        uxGetTitleSearchButton.Enabled = False

        Select Case Partner
            Case "RedVisionTitleSearch"

                SubmitRedVisionOrder()

            Case "WestcorTitleSearch"

                SubmitWestcorOrder()

            Case "TheFund"

                SubmitTheFundOrder()

            Case "OldRepublicTitleSearch"

                SubmitOldRepublicOrder()

            Case "EntrustPropertyResearchTitleSearch"

                SubmitEntrustOrder()

            Case "IndependenceTitleSearch"

                SubmitIndependenceOrder()

            Case "Beacon"
                SubmitBeaconOrder()

            Case Else
                SubmitXChangeOrder()

        End Select

        uxGetTitleSearchButton.Enabled = True
    End Sub

    Private Sub SubmitBeaconOrder()
        Dim request As WebRequest
        Dim ErrorList As New List(Of Long)

        ErrorDesc = "**SUCCESS**"

        Using New WaitCursor()
            Try
                Dim errorList1 As String = String.Empty
                ' Args(2) is the data path and Args(1) the file number. The master record is
                ' looked up by the trimmed file number.
                Dim masterDal As New CcMasterDAL(Args(2), DbEngine)
                Dim existingRecord As CCMASTER = masterDal.GetRecord(Args(1).Trim)

                If existingRecord IsNot Nothing Then

                    ' The last six characters of Args(2) are dropped before "\UNDERWRITERS\" is
                    ' appended, so a path shorter than six characters makes Substring throw into
                    ' the Catch block.
                    Dim uwDal As New UwCodesDAL(Args(2).Substring(0, Args(2).Length - 6) & "\UNDERWRITERS\", DbEngine)

                    Dim uwAgentCode = uwDal.GetUwAgentCode(existingRecord.UWCODE, existingRecord.UWSTUSE, existingRecord.UWAREA)
                End If
                Dim queryParameterRequestUrl As String = String.Empty
                queryParameterRequestUrl = queryParameterRequestUrl & "CCMasterID=" & CcMasterId.ToString
                queryParameterRequestUrl = queryParameterRequestUrl & "&ClientID=" & ClientId.ToString

                queryParameterRequestUrl = queryParameterRequestUrl & "&emailAddress=" & Uri.EscapeDataString(Creds.userName)

                request = WebRequest.Create(APIFunctions.MakeRequestPath("Client/New/CPLJacket/GarbeTix/Beacon/RealSearch/SubmitBeaconTitleSearch?" & queryParameterRequestUrl))

                request.Method = "Get"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim js As New System.Web.Script.Serialization.JavaScriptSerializer() With {.MaxJsonLength = Int32.MaxValue}
                Dim orderResponse As New BeaconRealSearchOrderResponse

                Using reader As New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                    Dim responseJson As String = reader.ReadToEnd()
                    orderResponse = js.Deserialize(Of BeaconRealSearchOrderResponse)(responseJson)
                End Using
                ' These early Returns leave the Sub entirely, so the form reset and grid refresh
                ' after the Try block are skipped. Those steps still run after a success or a
                ' caught exception.
                If orderResponse Is Nothing Then
                    MessageBox.Show("SubmitBeaconTitleSearch: " & "Response Not received")
                    Return
                End If
                If orderResponse.hasErrors = True Then
                    MessageBox.Show("SubmitBeaconTitleSearch Error: " & orderResponse.errorDescription)
                    Return
                End If
                Dim critDal As New CritItemsDAL(Args(2), DbEngine)
                ' Initialize_Field_Values supplies a default required-item record, and only the
                ' fields set below are overridden.
                Dim newCriteria As ccLink.CRITITEM = critDal.Initialize_Field_Values()

                newCriteria.TYPE = "Title Search - Beacon"
                newCriteria.NAMEADDRX = "Beacon"
                ' Only today's date is kept, dropping the time of day.
                newCriteria.ORDERDATE = Now.Date
                ' CDate parses the picker's display text, so text that cannot be read as a date
                ' throws and is caught.
                newCriteria.CRITDATE = CDate(uxNeedByDatePicker.Text)
                newCriteria.NOTES = Me.uxInstructionsTextBox.Text.Trim
                ' The partner's orderID is stored on the required item so the local record points
                ' to the remote order.
                newCriteria.OrderID = CType(orderResponse.orderID, String)

                Dim addReturnCode As Integer = critDal.AddRecord(newCriteria, Args(1).Trim())

                ' An Integer used as a condition is True when nonzero. Zero means the record was
                ' added, and any other code is reported.
                If addReturnCode Then
                    MessageBox.Show("Error: " & addReturnCode.ToString & " adding record to required items.")
                End If
            Catch ex As Exception
                MessageBox.Show("Beacon submit order error: " & vbCrLf & ex.Message)
                ErrorDesc = "**ERROR**"

            End Try

            ' Clears the priority and instructions so the next order starts from blank inputs.
            Me.uxHighPriority.CheckState = CheckState.Unchecked
            Me.uxInstructionsTextBox.Text = String.Empty

            ' Beacon's orders are the title plant's (the grid's rows are tblTitlePlantReq).
            GetTitleSearchOrders()

        End Using
    End Sub
#End Region

End Class
