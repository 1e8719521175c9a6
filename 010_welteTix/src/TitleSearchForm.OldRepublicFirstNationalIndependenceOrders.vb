' Submits title-search orders from the form to three provider endpoints and records each accepted
' order as a critical item in the file's database. Each submit method follows the same path:
' validate the form, look up the underwriter agent code from the file's master record, POST a JSON
' request built from form fields and collaboration credentials, deserialize a SubmitOrderResult,
' then add a critical item carrying the returned provider order ID. The methods report their
' outcome through the shared ErrorDesc field as **SUCCESS** or **ERROR**. They read Args, where
' Args(1) is the trimmed record key and Args(2) the database path. Every path past validation ends
' by clearing the instructions box and starting TitleSearchDocsThread, so the notes must be copied
' into the request and critical item before that clearing runs.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization
Imports Telerik.WinControls.UI
Imports szEncrypDecrpt

Imports Telerik.WinControls.Documents.Layout
Imports CefSharp
Imports Spire.Pdf
Imports EASendMail
Imports TXTextControl
Imports Path = System.IO.Path
Imports IxmeFen
Imports Newtonsoft.Json
Imports Microsoft.Azure.Storage
Imports Microsoft.Azure.Storage.Auth
Imports Microsoft.Azure.Storage.Blob
Imports System.ServiceModel
Imports welteTix.Models.Credentials
Imports System.ComponentModel

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm


#Region "Variable Declaration"


#End Region
#Region "Order Submission"


    ''' <summary>
    ''' Validates the form, then posts the order, handling a provider error reply and an empty order
    ''' ID. The validation exits return before ErrorDesc is set to **SUCCESS**. Only the missing
    ''' trading partner case marks it **ERROR**, so the deadline-date exits leave ErrorDesc holding
    ''' whatever value it had before the call.
    ''' </summary>
    Private Sub SubmitOldRepublicOrder()


        Dim orderRequest As WebRequest = Nothing

        ' claim items and properties, arranged in a list

        Dim claimItems As New List(Of Long)


        ' SelectedIndex is -1 when nothing is chosen in the drop-down; the selected value is later
        ' sent as tradingpartner, so the order cannot be built without it.
        If uxOrderTypesDropDown.SelectedIndex = -1 Then
            MsgBox("Please select a Trading Partner", MsgBoxStyle.Critical, Text)
            ErrorDesc = "**ERROR**"
            Exit Sub
        End If
        ' The extra deadline checks apply only to client IDs 591 and 857, and the same two IDs
        ' gate the extra request fields further down, so both places must change together.
        If ClientId = 591 Or ClientId = 857 Then

            ' With the refinance box checked, none of the deadline dates are validated, including
            ' the inspection deadline.
            If Not ckisRefinance.Checked Then
                If uxSpecialEffDate.Value = Nothing Then
                    MsgBox("Please enter Contract Effective date", MsgBoxStyle.Critical, Text)

                    Exit Sub
                End If
                ' Escrow dates are checked only when the master record is not flagged as a
                ' refinance; a missing flag counts as not refinance because of the Is Nothing
                ' test.
                If entCcMaster.REFINANCE Is Nothing OrElse entCcMaster.REFINANCE = False Then
                    ' Each escrow date is required only when its own box is checked; the first and
                    ' second deadlines are checked independently, so the second can be required
                    ' without the first.
                    If uxEscrowDeadlineApplicable.Checked Then
                        If uxEscrowDeadlineDate.Value = Nothing Then
                            MsgBox("Please enter Escrow Deadline Date", MsgBoxStyle.Critical, Text)

                            Exit Sub
                        End If
                    End If
                    If ckSecondEscrowDeadlin.Checked Then
                        If uxSecondEscrowDeadlineDate.Value = Nothing Then
                            MsgBox("Please enter Second Escrow Deadline Date", MsgBoxStyle.Critical, Text)

                            Exit Sub
                        End If
                    End If


                End If


                ' The loan commitment date is required only when the record has a close type, that
                ' type is not 3, and its box is checked; a record with no close type skips this
                ' check.
                If entCcMaster IsNot Nothing Then
                    If entCcMaster.CLOSETYPE IsNot Nothing Then
                        If Not entCcMaster.CLOSETYPE = 3 Then
                            If ckLoanCmmitDeadline.Checked Then
                                If uxLoanCommitmentDate.Value = Nothing Then
                                    MsgBox("Please enter Loan Commitment Deadline Date", MsgBoxStyle.Critical, Text)

                                    Exit Sub
                                End If
                            End If

                        End If
                    End If

                End If

                ' The inspection deadline is required for both client IDs whenever the refinance
                ' box is unchecked, whatever the record's refinance flag says.
                If uxInspectionDeadline.Value = Nothing Then
                    MsgBox("Please enter Inspection Deadline Date", MsgBoxStyle.Critical, Text)

                    Exit Sub
                End If
            End If

        End If

        ' Set before the work starts so that only the catch blocks and the provider error cases
        ' below can turn it back to **ERROR**; a failure while adding the critical item is
        ' reported by message only and keeps **SUCCESS**.
        ErrorDesc = "**SUCCESS**"
        Using New WaitCursor()

            ' do a title search order
            Try
                Dim agentID As String = String.Empty
                ' The master record is read with the trimmed key in Args(1) from the database at
                ' Args(2); when it is not found, agentID stays empty and the order is still sent.
                Dim ccMasterDAL As New CcMasterDAL(Args(2), DbEngine)
                Dim uwCodesDAL As UwCodesDAL
                Dim ccMstr = ccMasterDAL.GetRecord(Args(1).Trim)
                If ccMstr IsNot Nothing Then
                    ' The underwriter path drops the last six characters of Args(2) and appends
                    ' UNDERWRITERS: for example X:\DATA123456 becomes X:\DATA\UNDERWRITERS\. An
                    ' Args(2) shorter than six characters makes Substring throw, which the outer
                    ' Catch reports as a failed submission.
                    uwCodesDAL = New UwCodesDAL(Args(2).Substring(0, Args(2).Length - 6) + "\" + "UNDERWRITERS\", DbEngine)
                    agentID = uwCodesDAL.GetUwAgentCode(ccMstr.UWCODE, ccMstr.UWSTUSE, ccMstr.UWAREA)
                End If

                ' The route is relative and resolved by APIFunctions.MakeRequestPath; each
                ' provider method posts to its own route.
                orderRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/oldRepublic/submitOldRepublicTitleSearch"))


                ' set the method and timeout
                orderRequest.Method = "POST"
                ' The timeout governs GetRequestStream and GetResponse; a slower server raises a
                ' WebException that the outer Catch reports.
                orderRequest.Timeout = 60000 'a minute

                ' because of the amount of info, and the way it's setup... content type in JSON
                orderRequest.ContentType = "application/json"

                ' The collaboration credentials travel inside the JSON body with the form values;
                ' needByDate is sent as the picker's display text, not as a date value.
                Dim titleSearchRequest As New OldRepublicTitleSearchRequest With
         {
         .emailID = CredsCollab.Credential.CollabUserName,
         .password = CredsCollab.Credential.CollabPassword,
         .AdditionalemailID = uxAdditionalEmail.Text,
         .ClientID = ClientId,
         .CCMasterID = CcMasterId,
     .telteNexEmailID = Creds.userName,
     .needByDate = uxNeedByDatePicker.Text,
     .tradingpartner = uxOrderTypesDropDown.SelectedValue,
     .agentID = agentID,
     .Notes = uxInstructionsTextBox.Text.Trim
     }
                ' The deadline fields are filled only for the two client IDs validated above. The
                ' escrow dates are sent only when their boxes are checked and otherwise keep the
                ' request type's defaults. The loan commitment date is sent whenever its box is
                ' checked, even when the close type skipped its validation.
                If ClientId = 591 Or ClientId = 857 Then
                    titleSearchRequest.specialEffDate = uxSpecialEffDate.Value
                    titleSearchRequest.escrowApplicable = uxEscrowDeadlineApplicable.Checked
                    titleSearchRequest.secondescrowApplicable = ckSecondEscrowDeadlin.Checked
                    If titleSearchRequest.escrowApplicable Then
                        titleSearchRequest.escrowDeadlineDate = uxEscrowDeadlineDate.Value
                    End If
                    If titleSearchRequest.secondescrowApplicable Then
                        titleSearchRequest.secondescrowDeadlineDate = uxSecondEscrowDeadlineDate.Value
                    End If
                    If ckLoanCmmitDeadline.Checked Then
                        titleSearchRequest.loanCommitmentDeadline = uxLoanCommitmentDate.Value
                    End If
                    titleSearchRequest.InspectionDeadline = uxInspectionDeadline.Value

                End If
                Dim js As JavaScriptSerializer = New JavaScriptSerializer
                ' Raising MaxJsonLength on this instance matters for both directions, because the
                ' same serializer is reused to read the response and the default limit would
                ' otherwise cap the returned JSON.
                js.MaxJsonLength = System.Int32.MaxValue
                Dim json As String = js.Serialize(titleSearchRequest)

                ' Create a byte array of the data we want to send
                Dim byteData() As Byte = UTF8Encoding.UTF8.GetBytes(json)

                ' Set the content length in the request headers
                orderRequest.ContentLength = byteData.Length

                ' Write data
                Using postStream As Stream = orderRequest.GetRequestStream()
                    ' ContentLength was set from the byte count, not the string length, because
                    ' UTF-8 can use several bytes per character: a note containing é adds two
                    ' bytes. The header has to be set before GetRequestStream is called, and
                    ' exactly that many bytes are written.
                    postStream.Write(byteData, 0, byteData.Length)
                End Using

                ' GetResponse is what sends the request; a non-success HTTP status makes it throw.
                ' So the code after it runs only with a body to deserialize, whose JSON properties
                ' map onto SubmitOrderResult by name.
                Dim submitResult As New SubmitOrderResult
                ' actually execute the WebRequest

                Using reader = New StreamReader(orderRequest.GetResponse().GetResponseStream())

                    ' read the stream to the end
                    Dim objText As String = reader.ReadToEnd()

                    ' deserialize the resulting object
                    submitResult = js.Deserialize(Of SubmitOrderResult)(objText)

                End Using


                ' The provider signals a rejected order with the literal order ID Error and puts
                ' its reason in providerDetailResponseField, which is shown to the user; any other
                ' value, including an empty one, falls into Case Else.
                Select Case submitResult.providerOrderIDField
                    Case "Error"
                        ErrorDesc = "**ERROR**"
                        MessageBox.Show(submitResult.providerDetailResponseField, "Error Returned From Old Republic")

                    Case Else



                        Try

                            Using TelteNexClient As New ccLink.TelteNexClient
                                ' The file log gets one entry before and one after the critical
                                ' item is added, each through its own client instance disposed by
                                ' Using.
                                TelteNexClient.insertIntoTblFileLog(CcMasterId, ClientId, "Before adding Critical Item for Old Republic Title Search")
                                ' When the response carries no order ID, the first title search
                                ' already stored for this client, master ID and Partner supplies
                                ' it. With none stored, the critical item is saved with an empty
                                ' order ID and ErrorDesc stays **SUCCESS**.
                                If String.IsNullOrWhiteSpace(submitResult.providerOrderIDField) Then
                                    Dim titleorders As List(Of ccLink.TitleSearch) = TelteNexClient.getTitleSearchesByCCMasterIDAndPartner(ClientId, CcMasterId, Partner).ToList()
                                    If titleorders.Count > 0 Then
                                        submitResult.providerOrderIDField = titleorders(0).OrderID
                                    End If
                                End If
                            End Using

                            ' add the critical item and save to db
                            Dim critItemsDAL As New CritItemsDAL(Args(2), DbEngine)
                            ' The critical item starts from the record returned by
                            ' Initialize_Field_Values, and only the fields set below are
                            ' overwritten.
                            Dim critItemRecord = critItemsDAL.Initialize_Field_Values

                            critItemRecord.TYPE = "Title Search - Old Republic"
                            critItemRecord.NAMEADDRX = "Old Republic"
                            ' ORDERDATE is stored as text in month/day/year form with two-digit
                            ' month and day, taken from the local clock at submission; CRITDATE
                            ' copies the need-by picker's text unchanged.
                            critItemRecord.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                            critItemRecord.CRITDATE = uxNeedByDatePicker.Text
                            critItemRecord.NOTES = uxInstructionsTextBox.Text.Trim
                            critItemRecord.OrderID = submitResult.providerOrderIDField

                            ' AddRecord returns 0 on success; any other number is shown to the
                            ' user only after the second log entry is written, so that entry is
                            ' logged whatever errNum is.
                            Dim errNum As Integer = critItemsDAL.AddRecord(critItemRecord, Args(1).Trim)
                            Using TelteNexClient As New ccLink.TelteNexClient
                                TelteNexClient.insertIntoTblFileLog(CcMasterId, ClientId, "Critical Item for Old Republic Title Search added  Provider Order ID: " & submitResult.providerOrderIDField)

                            End Using
                            If Not errNum = 0 Then
                                MessageBox.Show("Error: " & errNum.ToString & " adding record to required items.")

                            End If

                        Catch ex As Exception
                            ' Logging or saving failures are caught here, so the order already
                            ' accepted by the provider is not reported as a failed submission and
                            ' ErrorDesc keeps **SUCCESS**.
                            MessageBox.Show(ex.Message)

                        End Try

                End Select


            Catch ex As Exception

                ' Covers request building, network, timeout, HTTP error and deserialization
                ' failures; no critical item is added in these cases.
                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                ErrorDesc = "**ERROR**"

            End Try

            ' clear the instructions textbox and turn off high prio
            uxHighPriority.CheckState = CheckState.Unchecked
            ' Cleared only after the request and the critical item have both copied the
            ' instructions; this reset and the high priority reset happen after success and
            ' failure alike.
            uxInstructionsTextBox.Text = String.Empty

            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            ' The documents worker starts on every path past validation, including after a failed
            ' submission, with the waiting bar shown first.
            TitleSearchDocsThread.RunWorkerAsync()
        End Using

    End Sub
    ''' <summary>
    ''' Same flow as the first submit method, but without the client-specific date validation and
    ''' without recovering an empty order ID: an empty provider order ID marks the call as an error
    ''' without any message.
    ''' </summary>
    Private Sub SubmitFirstNationalOrder()


        Dim orderRequest As WebRequest = Nothing

        ' claim items and properties, arranged in a list

        Dim claimItems As New List(Of Long)


        If uxOrderTypesDropDown.SelectedIndex = -1 Then
            MsgBox("Please select a Trading Partner")
            ErrorDesc = "**ERROR**"
            Exit Sub
        End If

        ErrorDesc = "**SUCCESS**"
        Using New WaitCursor()

            ' do a title search order
            Try
                Dim agentID As String = String.Empty
                Dim ccMasterDAL As New CcMasterDAL(Args(2), DbEngine)
                Dim uwCodesDAL As UwCodesDAL
                Dim ccMstr = ccMasterDAL.GetRecord(Args(1).Trim)
                If ccMstr IsNot Nothing Then
                    uwCodesDAL = New UwCodesDAL(Args(2).Substring(0, Args(2).Length - 6) + "\" + "UNDERWRITERS\", DbEngine)
                    agentID = uwCodesDAL.GetUwAgentCode(ccMstr.UWCODE, ccMstr.UWSTUSE, ccMstr.UWAREA)
                End If

                orderRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/FirstNational/submitFirstNationalTitleSearch"))

                ' set the method and timeout
                orderRequest.Method = "POST"
                orderRequest.Timeout = 60000 'a minute

                ' because of the amount of info, and the way it's setup... content type in JSON
                orderRequest.ContentType = "application/json"

                ' Reuses the first provider's request type, leaving its additional email and
                ' deadline fields unset, so only the common fields are serialized with values.
                Dim titleSearchRequest As New OldRepublicTitleSearchRequest With
         {
         .emailID = CredsCollab.Credential.CollabUserName,
         .password = CredsCollab.Credential.CollabPassword,
         .ClientID = ClientId,
         .CCMasterID = CcMasterId,
     .telteNexEmailID = Creds.userName,
     .needByDate = uxNeedByDatePicker.Text,
     .tradingpartner = uxOrderTypesDropDown.SelectedValue,
     .agentID = agentID,
     .Notes = uxInstructionsTextBox.Text.Trim
     }
                Dim js As JavaScriptSerializer = New JavaScriptSerializer
                js.MaxJsonLength = System.Int32.MaxValue
                Dim json As String = js.Serialize(titleSearchRequest)

                ' Create a byte array of the data we want to send
                Dim byteData() As Byte = UTF8Encoding.UTF8.GetBytes(json)

                ' Set the content length in the request headers
                orderRequest.ContentLength = byteData.Length

                ' Write data
                Using postStream As Stream = orderRequest.GetRequestStream()
                    postStream.Write(byteData, 0, byteData.Length)
                End Using

                Dim submitResult As New SubmitOrderResult
                ' actually execute the WebRequest

                Using reader = New StreamReader(orderRequest.GetResponse().GetResponseStream())

                    ' read the stream to the end
                    Dim objText As String = reader.ReadToEnd()

                    ' deserialize the resulting object
                    submitResult = js.Deserialize(Of SubmitOrderResult)(objText)

                End Using

                ' Select Case compares strings with VB equality, where Nothing equals an empty
                ' string, so a missing order ID also lands in the String.Empty case and no
                ' critical item is added.
                Select Case submitResult.providerOrderIDField
                    Case String.Empty
                        ErrorDesc = "**ERROR**"
                    Case "Error"
                        ErrorDesc = "**ERROR**"
                        MessageBox.Show(submitResult.providerDetailResponseField, "Error Returned From First National")
                    Case Else
                        Try

                            ' add the critical item and save to db
                            Dim critItemsDAL As New CritItemsDAL(Args(2), DbEngine)
                            Dim critItemRecord = critItemsDAL.Initialize_Field_Values

                            critItemRecord.TYPE = "Title Search - First National"
                            critItemRecord.NAMEADDRX = "First National"
                            critItemRecord.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                            critItemRecord.CRITDATE = uxNeedByDatePicker.Text
                            critItemRecord.NOTES = uxInstructionsTextBox.Text.Trim
                            critItemRecord.OrderID = submitResult.providerOrderIDField

                            ' As in the first method, a non-zero result is only shown in a
                            ' message; ErrorDesc stays **SUCCESS**.
                            Dim errNum As Integer = critItemsDAL.AddRecord(critItemRecord, Args(1).Trim)

                            If Not errNum = 0 Then
                                MessageBox.Show("Error: " & errNum.ToString & " adding record to required items.")

                            End If

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)

                        End Try

                End Select


            Catch ex As Exception

                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                ErrorDesc = "**ERROR**"

            End Try

            ' clear the instructions textbox and turn off high prio
            uxHighPriority.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            ' As in the other methods, the waiting bar and documents worker start whatever the
            ' outcome of the submission.
            TitleSearchDocsThread.RunWorkerAsync()

        End Using

    End Sub
    ''' <summary>
    ''' Same flow again with its own request type; the response is checked only for an empty order
    ''' ID, which is reported with a generic message rather than any provider detail text.
    ''' </summary>
    Private Sub SubmitIndependenceOrder()


        Dim orderRequest As WebRequest = Nothing

        ' claim items and properties, arranged in a list

        Dim claimItems As New List(Of Long)


        If uxOrderTypesDropDown.SelectedIndex = -1 Then
            MsgBox("Please select a Trading Partner")
            ErrorDesc = "**ERROR**"
            Exit Sub
        End If

        ErrorDesc = "**SUCCESS**"
        Using New WaitCursor()

            ' do a title search order
            Try
                Dim agentID As String = String.Empty
                Dim ccMasterDAL As New CcMasterDAL(Args(2), DbEngine)
                Dim uwCodesDAL As UwCodesDAL
                Dim ccMstr = ccMasterDAL.GetRecord(Args(1).Trim)
                If ccMstr IsNot Nothing Then
                    uwCodesDAL = New UwCodesDAL(Args(2).Substring(0, Args(2).Length - 6) + "\" + "UNDERWRITERS\", DbEngine)
                    agentID = uwCodesDAL.GetUwAgentCode(ccMstr.UWCODE, ccMstr.UWSTUSE, ccMstr.UWAREA)
                End If

                orderRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/independence/submitIndependenceTitleSearch"))

                ' set the method and timeout
                orderRequest.Method = "POST"
                orderRequest.Timeout = 60000 'a minute

                ' because of the amount of info, and the way it's setup... content type in JSON
                orderRequest.ContentType = "application/json"

                Dim titleSearchRequest As New IndependenceTitleSearchRequest With
         {
         .emailID = CredsCollab.Credential.CollabUserName,
         .password = CredsCollab.Credential.CollabPassword,
         .ClientID = ClientId,
         .CCMasterID = CcMasterId,
     .telteNexEmailID = Creds.userName,
     .needByDate = uxNeedByDatePicker.Text,
     .tradingpartner = uxOrderTypesDropDown.SelectedValue,
     .agentID = agentID,
     .Notes = uxInstructionsTextBox.Text.Trim
     }
                Dim js As JavaScriptSerializer = New JavaScriptSerializer
                js.MaxJsonLength = System.Int32.MaxValue
                Dim json As String = js.Serialize(titleSearchRequest)

                ' Create a byte array of the data we want to send
                Dim byteData() As Byte = UTF8Encoding.UTF8.GetBytes(json)

                ' Set the content length in the request headers
                orderRequest.ContentLength = byteData.Length

                ' Write data
                Using postStream As Stream = orderRequest.GetRequestStream()
                    postStream.Write(byteData, 0, byteData.Length)
                End Using

                Dim submitResult As New SubmitOrderResult
                ' actually execute the WebRequest

                Using reader = New StreamReader(orderRequest.GetResponse().GetResponseStream())

                    ' read the stream to the end
                    Dim objText As String = reader.ReadToEnd()

                    ' deserialize the resulting object
                    submitResult = js.Deserialize(Of SubmitOrderResult)(objText)

                End Using

                ' VB string equality treats Nothing as equal to String.Empty, so a response
                ' without an order ID takes this branch as well.
                If submitResult.providerOrderIDField = String.Empty Then

                    ErrorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order.")

                Else

                    Try

                        ' add the critical item and save to db
                        Dim critItemsDAL As New CritItemsDAL(Args(2), DbEngine)
                        Dim critItemRecord = critItemsDAL.Initialize_Field_Values

                        ' The type and name text are the values that differ per provider method;
                        ' together with the order ID they tell these critical items apart.
                        critItemRecord.TYPE = "Title Search - Independence Title"
                        critItemRecord.NAMEADDRX = "Independence Title"
                        critItemRecord.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                        critItemRecord.CRITDATE = uxNeedByDatePicker.Text
                        critItemRecord.NOTES = uxInstructionsTextBox.Text.Trim
                        critItemRecord.OrderID = submitResult.providerOrderIDField

                        Dim errNum As Integer = critItemsDAL.AddRecord(critItemRecord, Args(1).Trim)

                        If Not errNum = 0 Then
                            MessageBox.Show("Error: " & errNum.ToString & " adding record to required items.")

                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)

                    End Try

                End If

            Catch ex As Exception

                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                ErrorDesc = "**ERROR**"

            End Try

            ' clear the instructions textbox and turn off high prio
            uxHighPriority.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            TitleSearchDocsThread.RunWorkerAsync()
        End Using

    End Sub


#End Region

End Class
