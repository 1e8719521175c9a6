' A dialog for requesting a bringdown on one order, talking to a web API through
' APIFunctions.CallBrariZaAPI with JSON bodies. On load it sets a default need-by date, then
' fetches the valid values (reference number, alert emails, buyers, types, products and a JWT),
' then the order's earlier bringdowns for the grid. The caller must set args, creds, clientId,
' ccMasterId and OrderID before the form loads, since the load path reads them all. Submitting
' validates the choices, sends the stored JWT with the request and reloads the history on success.
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Public Class TitleWaveBringDown
    Public args() As String


    ''' <summary>
    ''' Its userName is sent as emailID in every request, so it must be set before the form loads.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public partner As String
    Public OrderID As String
    ''' <summary>
    ''' When Nothing, the need-by date defaults to two days from now.
    ''' </summary>
    Public CloseDate As Date?
    ''' <summary>
    ''' Set by GetBringDownHistory; when true, submitting first asks the user to confirm.
    ''' </summary>
    Private bringdownExists As Boolean = False
    ''' <summary>
    ''' Kept from load so uxSubmit_Click can send back its jwtToken.
    ''' </summary>
    Private bringdownValidValues As TWBringDownGetValidValuesResp
    ''' <summary>
    ''' True only while LoadBringDownList picks the first product, so the change handler resets a
    ''' blocked product without showing a message box.
    ''' </summary>
    Dim PageLoading As Boolean = False

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub BringDown_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' These three client ids get Date.MinValue, which uxSubmit_Click treats as no date chosen,
        ' so the user must pick one.
        If clientId = 274 Or clientId = 524 Or clientId = 523 Then
            uxNeedByDatePicker.Value = Date.MinValue
        Else
            Dim closeDay As Date
            If CloseDate.HasValue = False Then
                closeDay = Date.Now.AddDays(2)
            Else
                ' Only the date is kept, dropping the time of day. Then 17:00 is set on the date
                ' alone.
                closeDay = CDate(CloseDate).AddDays(-1)
                closeDay = closeDay.Date
            End If
            ' Example: a close date on day D at 09:30 gives day D-1 at 17:00; with no close date
            ' it is now plus two days at 17:00.
            Dim needByDate As New DateTime(closeDay.Year, closeDay.Month, closeDay.Day, 17, 0, 0)
            uxNeedByDatePicker.Value = needByDate


            ' A close date of tomorrow yields today at 17:00, which is not in the future, so the
            ' picker moves to the current time plus one day.
            If uxNeedByDatePicker.Value.Date <= Date.Now.Date Then
                uxNeedByDatePicker.Value = Date.Now.AddDays(1)

            End If
        End If
        ' Valid values load before history; that call may disable submit and exit early, but
        ' history still loads.
        LoadBringDownList()

        GetBringDownHistory()

    End Sub
    Private Sub GetBringDownHistory()
        Dim req As New TWBringDownRequest
        req.ClientID = clientId
        req.ccMasterID = ccMasterId
        req.emailID = creds.userName
        req.orderNumber = OrderID
        Try
            Dim bringdownHistory =
                JsonConvert.DeserializeObject(Of List(Of TitleSearchContent))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                "Title/Bringdown/GetOrderBringdownHistory",
                JsonConvert.SerializeObject(req)))
            ' An empty response deserializes to Nothing, so an empty list stands in and the loop
            ' below runs zero times.
            If bringdownHistory Is Nothing Then bringdownHistory = New List(Of TitleSearchContent)

            Dim bringdowns As New List(Of TWBringDownRequest)
            For Each row In bringdownHistory
                ' Each history row carries its original request as JSON text, parsed back so the
                ' grid shows the same fields as a new request.
                Dim bringdownReq As TWBringDownRequest = JsonConvert.DeserializeObject(Of TWBringDownRequest)(row.TitleSearchRequestcontent)
                ' Only the exact text "No" counts as Submitted; any other value, including
                ' Nothing, shows Accepted.
                If row.AcceptedByPartner = "No" Then
                    bringdownReq.Status = "Submitted"
                Else
                    bringdownReq.Status = "Accepted"
                End If

                bringdowns.Add(bringdownReq)
            Next
            bringdownExists = bringdowns.Count > 0
            rgBringdownHistory.DataSource = bringdowns
        Catch ex As Exception
            ' Any failure, including one bad row, leaves the grid and bringdownExists as they
            ' were.
            MsgBox("Error getting bringdown history : " & ex.Message)
        End Try
    End Sub
    Private Sub LoadBringDownList()
        ' Reads args(1), so args needs at least two entries.
        Me.Text = "Bringdown" & " - " & args(1).Trim & ", OrderNo- " & OrderID
        Dim req As New TWBringDownRequest
        req.ClientID = clientId
        req.ccMasterID = ccMasterId
        req.emailID = creds.userName
        req.orderNumber = OrderID

        Try
            Dim resp = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                "Title/TitleWave/Bringdown/JWT/GetBringdownValidValues",
                JsonConvert.SerializeObject(req))


            bringdownValidValues = JsonConvert.DeserializeObject(Of TWBringDownGetValidValuesResp)(resp)
            ' Only a first entry with IsSuccess fills the controls; a missing or empty list leaves
            ' every combo empty with no message.
            If bringdownValidValues.resp IsNot Nothing Then
                If bringdownValidValues.resp.Count > 0 Then
                    If bringdownValidValues.resp(0).IsSuccess = True Then
                        txtCustRefNo.Text = bringdownValidValues.resp(0).CustomerReferenceNumber
                        If bringdownValidValues.resp(0).AlertEmail IsNot Nothing Then
                            uxAlerEmails.Text = String.Join(Environment.NewLine, bringdownValidValues.resp(0).AlertEmail)
                        End If
                        If bringdownValidValues.resp(0).BuyerNames IsNot Nothing Then
                            uxBuyers.Text = String.Join(Environment.NewLine, bringdownValidValues.resp(0).BuyerNames)
                        End If

                        ' Exiting here leaves both combos empty and submit disabled.
                        If bringdownValidValues.resp(0).CanRequestBringdown = False Then
                            uxSubmit.Enabled = False
                            lblMessage.Text = "Bringdown cannot be requested on this order."
                            Exit Sub
                        End If


                        ' The placeholder always sits at index 0, and uxSubmit_Click rejects index
                        ' 0.
                        cboBringDownType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("-- Please Select --", " "))
                        For Each item In bringdownValidValues.resp(0).BringdownTypes
                            cboBringDownType.Items.Add(New Telerik.WinControls.UI.RadListDataItem(item))
                        Next
                        ' Two items means the placeholder plus exactly one type, which is then
                        ' preselected.
                        If cboBringDownType.Items.Count = 2 Then
                            cboBringDownType.SelectedIndex = 1
                        Else
                            cboBringDownType.SelectedIndex = 0
                        End If


                        cboProduct.Items.Add(New Telerik.WinControls.UI.RadListDataItem("-- Please Select --", " "))
                        If bringdownValidValues.resp(0).BringdownProductInstances IsNot Nothing Then
                            For Each item In bringdownValidValues.resp(0).BringdownProductInstances
                                ' The item's value is the ProductInstance itself, read back by the
                                ' change handler and by submit.
                                cboProduct.Items.Add(New Telerik.WinControls.UI.RadListDataItem(item.Name, item))
                            Next
                        Else
                            MsgBox("Product types not received from TitleWave")
                        End If

                        ' Setting SelectedIndex raises SelectedIndexChanged, which checks this
                        ' flag.
                        PageLoading = True
                        ' A single product is preselected only when it allows a bringdown;
                        ' otherwise the placeholder stays selected.
                        If cboProduct.Items.Count = 2 Then
                            Dim ProductInstance As ProductInstance = cboProduct.Items(1).Value
                            If ProductInstance.CanRequestBringdown = False Then
                                cboProduct.SelectedIndex = 0
                            Else
                                cboProduct.SelectedIndex = 1
                            End If
                        Else
                            cboProduct.SelectedIndex = 0
                        End If
                        PageLoading = False

                    Else
                        MsgBox("Error getting Bringdown types from TitleWave - " & bringdownValidValues.resp(0).ErrorInfo)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Error getting bringdown types : " & ex.Message)
        End Try

    End Sub
    Private Sub uxSubmit_Click(sender As Object, e As EventArgs) Handles uxSubmit.Click
        If bringdownExists = True Then
            If MessageBox.Show("One or more bringdowns have been submitted. Continue?", "Continue adding bringdown", MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If
        End If
        If uxNeedByDatePicker.Value = Date.MinValue Or uxNeedByDatePicker.Value = Date.MinValue Then
            MsgBox("Please select Need By Date")
            Exit Sub
        End If
        ' Index 0 is the placeholder and -1 means nothing selected; both are rejected.
        If cboBringDownType.SelectedIndex <= 0 Then
            MsgBox(" Please select Bring Down Type")
            Exit Sub
        End If
        If cboProduct.SelectedIndex <= 0 Then
            MsgBox(" Please select product type")
            Exit Sub
        End If
        Dim req As New TWBringDownRequest
        req.alertEmails = uxAlerEmails.Text
        req.Buyers = uxBuyers.Text
        req.ccMasterID = ccMasterId
        req.ClientID = clientId
        req.CustomerRefno = txtCustRefNo.Text
        req.dueDate = uxNeedByDatePicker.Value
        req.emailID = creds.userName
        req.Note = uxInstructionsTextBox.Text
        req.orderNumber = OrderID
        ' An index above zero means a product item, whose Value holds the ProductInstance added at
        ' load.
        req.ProductID = CType(cboProduct.SelectedItem.Value, ProductInstance).ID
        req.ProductName = cboProduct.SelectedItem.Text
        req.bringdownType = cboBringDownType.SelectedItem.Text
        ' The token comes from the load-time valid-values response, not from a new call.
        req.jwtToken = bringdownValidValues.jwtToken
        Dim res =
            JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
            "Title/TitleWave/JWT/SubmitBringdown",
            JsonConvert.SerializeObject(req)))

        If res.success = True Then

            ' Reloading the history shows the new request and sets bringdownExists, so a second
            ' submit asks for confirmation.
            GetBringDownHistory()

            MsgBox("Bringdown submitted successfully.")
        Else
            MsgBox("ERROR: " & CStr(res.ErrorMessage))
        End If

    End Sub
    Private Sub cboProduct_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboProduct.SelectedIndexChanged
        If cboProduct.SelectedItem IsNot Nothing Then
            lblMessage.Text = String.Empty
            ' Each change first clears any block left by the previous product before the new one
            ' is checked.
            uxSubmit.Enabled = True
            ' The placeholder is recognised by its text, matching the label added in
            ' LoadBringDownList.
            If cboProduct.SelectedItem.Text <> "-- Please Select --" Then
                Dim ProductInstance As ProductInstance = cboProduct.SelectedItem.Value
                If ProductInstance IsNot Nothing Then
                    If ProductInstance.CanRequestBringdown = False Then
                        If Not PageLoading Then
                            MsgBox("Bringdown cannot be requested for product type - " & cboProduct.SelectedItem.Text)
                        End If
                        ' Resetting to the placeholder raises this handler again, which only
                        ' clears the label and enables submit; submit then rejects index 0.
                        cboProduct.SelectedIndex = 0
                        Exit Sub
                    End If
                    ' An active bringdown keeps submit disabled until another product is picked.
                    If ProductInstance.ActiveBringdownExists = True Then
                        lblMessage.Text = "An Active bringdown exists for this product type."
                        uxSubmit.Enabled = False
                    End If
                End If
            End If
        End If

    End Sub


End Class
