' Loads the data a lien-search order screen needs through BackgroundWorker instances and puts the
' results into its controls in the completed handlers. SetupPartnerScreen starts the documents and
' order-types workers, plus the saved-documents worker for some partners. The property and
' buyer/seller workers read local database records through DAL classes, using args(1) as the file
' number. Each DoWork passes its data to RunWorkerCompleted through e.Result, except the
' buyer/seller worker, which fills the shared bEmail and sEmail fields that its completed handler
' then copies to text boxes. Closing is cancelled while any of the five workers is busy.
Imports CefSharp
Imports System.Web.Script.Serialization
Imports System.Text
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports System.Net
Imports welteTix.ccLink

Partial Public Class LienSearch
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Shows the waiting bar, which only the documents worker's completed handler hides, and then
    ''' starts the workers. The IsBusy checks keep RunWorkerAsync from throwing when a worker is
    ''' still running from an earlier call. Any exception is swallowed, and workers that already
    ''' started keep running.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _lienSearchDocuments.IsBusy Then _lienSearchDocuments.RunWorkerAsync()
            If Not _orderTypesThread.IsBusy Then _orderTypesThread.RunWorkerAsync()
            Select Case partner
                ' The saved-documents worker runs only for these partner names, so "Elite Property
                ' Research" and any other partner skip it.
                Case "PDR", "ClearChoice", "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch"
                    If Not _savedDocumentsThread.IsBusy Then _savedDocumentsThread.RunWorkerAsync()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the order-type list for the current partner. Server partners get a POST to their own
    ''' GetOrderTypes endpoint, and "Elite Property Research" gets a fixed five-item list with no
    ''' request. For any other partner, a failed request or a non-success Result, the method exits
    ''' with e.Result left Nothing, which the completed handler treats as nothing to show.
    ''' </summary>
    Private Sub _orderTypesThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _orderTypesThread.DoWork
        Dim request As WebRequest = Nothing
        Dim partnerResourcesRequest As LienSearchOrderTypesRequest
        Dim Resources As New LienSearchOrderTypesResponse
        Dim serializer As JavaScriptSerializer
        Dim requestString As String
        Dim byteArray As Byte()

        Try

            ' "Integrity Lien Search" and "ILS" share one endpoint, and "TargetLien" maps to a
            ' path segment named TargetPropertyResearch, so the partner string and the path do not
            ' always match.
            Select Case partner
                Case "PDR"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))
                Case "ClearChoice"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/ClearChoice/GetOrderTypes"))
                Case "AbramowitzPropertyResearch"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/AbramowitzPropertyResearch/GetOrderTypes"))
                Case "TargetLien"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/TargetPropertyResearch/GetOrderTypes"))
                Case "EntrustPropertyResearch"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/EntrustPropertyResearch/GetOrderTypes"))
                Case "Integrity Lien Search", "ILS"
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/IntegrityLienSearch/GetOrderTypes"))
                Case "Elite Property Research"
                    ' IDs 1 to 5 here are the values uxOrderTypesDropDown_SelectedValueChanged
                    ' tests, so changing them changes which panels it shows; for example, 4 shows
                    ' the association group.
                    Dim otlist As New List(Of OrderType)
                    Dim ot As New OrderType
                    ot.OrderTypeID = 1
                    ot.OrderTypeDescription = "Lien Search with Permit"
                    otlist.Add(ot)
                    ot = New OrderType
                    ot.OrderTypeID = 2
                    ot.OrderTypeDescription = "Lien Search no Permit"
                    otlist.Add(ot)
                    ot = New OrderType
                    ot.OrderTypeID = 3
                    ot.OrderTypeDescription = "Permit Only Search"
                    otlist.Add(ot)
                    ot = New OrderType
                    ot.OrderTypeID = 4
                    ot.OrderTypeDescription = "Estoppel Only"
                    otlist.Add(ot)
                    ot = New OrderType
                    ot.OrderTypeID = 5
                    ot.OrderTypeDescription = "UCC Search"
                    otlist.Add(ot)
                    Resources.Result = Result.Success
                    Resources.OrderTypes = otlist.ToArray
                    e.Result = Resources
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            request.Method = "POST"
            request.Timeout = 60000 ' 60 seconds
            request.ContentType = "application/json"

            partnerResourcesRequest = New LienSearchOrderTypesRequest
            With partnerResourcesRequest
                ' args(0) is sent as the client number and args(1), trimmed, as the file number.
                ' The partner name is sent unchanged here, unlike the documents request, which
                ' maps "PDR".
                .ClientNo = args(0)
                .EmailID = creds.userName
                .FileNo = args(1).Trim
                ' Partner login fields are sent only when credsCollab exists; otherwise they keep
                ' their default values.
                If credsCollab IsNot Nothing Then
                    .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                    .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                End If
                .LienSearchPartner = partner
                .Password = creds.userPassword
            End With

            ' MaxJsonLength is raised to its maximum so large replies are not rejected by the
            ' serializer's default length limit; the same instance later deserializes the reply.
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            requestString = serializer.Serialize(partnerResourcesRequest)
            byteArray = Encoding.UTF8.GetBytes(requestString)
            ' ContentLength is the UTF-8 byte count, not the string length, so non-ASCII
            ' characters in names or passwords still match the body that is written.
            request.ContentLength = byteArray.Length

            Using dataStream As IO.Stream = request.GetRequestStream
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using reader = New IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim responseString As String = reader.ReadToEnd()
                Resources = serializer.Deserialize(Of LienSearchOrderTypesResponse)(responseString)
            End Using

            ' A reply that parses but reports failure is handled like an exception: errorDesc is
            ' set, a message box shows the server's description, and e.Result stays Nothing.
            If Resources.Result <> Result.Success Then
                errorDesc = "**ERROR**"
                MessageBox.Show("Could not load Order Types" & vbCrLf & Resources.ErrorDescription)
                Exit Sub
            End If
        Catch ex As Exception
            errorDesc = "**ERROR**"
            MessageBox.Show("Could not load Order Types" & vbCrLf & ex.Message)
            Exit Sub
        End Try

        ' Only a completed request reaches here, so e.Result holds whatever was deserialized.
        e.Result = Resources
    End Sub

    ''' <summary>
    ''' Binds the OrderTypes array so each description is shown and its OrderTypeID becomes the
    ''' SelectedValue. BeginUpdate and EndUpdate wrap the binding so the list redraws once.
    ''' </summary>
    Private Sub _orderTypesThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _orderTypesThread.RunWorkerCompleted
        If e.Result Is Nothing Then Exit Sub
        uxOrderTypesDropDown.BeginUpdate()
        uxOrderTypesDropDown.DisplayMember = "OrderTypeDescription"
        uxOrderTypesDropDown.ValueMember = "OrderTypeID"
        uxOrderTypesDropDown.DataSource = e.Result.OrderTypes
        uxOrderTypesDropDown.EndUpdate()
    End Sub

    ''' <summary>
    ''' Fetches the partner's documents for this client and file. Any failure is only written to the
    ''' console, and the empty list created first is returned instead, so the grid still binds and
    ''' the waiting bar still stops.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim response As New List(Of tblLienSearch)
        Try
            Dim request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))
            request.Method = "POST"
            request.Timeout = 60000 ' 60 seconds
            request.ContentType = "application/json"

            Dim partnerDocumentsRequest As New LienSearchGetDocumentsRequest
            With partnerDocumentsRequest
                .ClientNo = args(0)
                .FileNo = args(1).Trim
                Select Case partner
                    ' For documents, "PDR" is sent as "PropertyDebtResearch"; every other partner
                    ' name is sent as is.
                    Case "PDR"
                        .LienSearchPartner = "PropertyDebtResearch"
                    Case Else
                        .LienSearchPartner = partner
                End Select
            End With

            Dim serializer As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim requestString = serializer.Serialize(partnerDocumentsRequest)
            Dim byteArray = Encoding.UTF8.GetBytes(requestString)
            request.ContentLength = byteArray.Length
            Using dataStream As IO.Stream = request.GetRequestStream
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using reader = New IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim responseString As String = reader.ReadToEnd()
                response = serializer.Deserialize(Of List(Of tblLienSearch))(responseString)
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        e.Result = response
    End Sub

    ''' <summary>
    ''' Hides columns the user should not see and shows AddDocument only for "Elite Property
    ''' Research", then binds the list inside a table-element update.
    ''' </summary>
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = False
        uxLienSearchDocumentsGridView.Columns("Hold").IsVisible = False

        If partner = "Elite Property Research" Then
            uxLienSearchDocumentsGridView.Columns("AddDocument").IsVisible = True
        End If

        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        Me.uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        uxLienSearchDocumentsGridView.DataSource = e.Result
        'conditional formatting to highlight the missing documents documentnames which need to be added
        Dim condFormatObj1 As ExpressionFormattingObject = New ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        ' The expression rule is attached to the View column but disabled, so no rows are coloured
        ' unless Enabled is set to True.
        condFormatObj1.Enabled = False
        condFormatObj1.CellBackColor = Color.SkyBlue
        uxLienSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(condFormatObj1)
        'Select the first row
        If e.Result IsNot Nothing AndAlso e.Result.Count > 0 Then uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)
        ' The waiting bar started in SetupPartnerScreen is stopped only here, so it stays visible
        ' until the documents worker finishes, whatever the other workers do.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the property record for the trimmed file number through PropertyDAL, which is built
    ''' from args(2) and dbEngine; GetRecord is called with 1 as its second argument. A missing
    ''' record gives Nothing as e.Result.
    ''' </summary>
    Private Sub _propertyThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _propertyThread.DoWork
        Dim pro As New PropertyDAL(args(2), dbEngine)
        Dim record As [PROPERTY]
        record = pro.GetRecord(args(1).Trim, 1)
        If record Is Nothing Then
            Console.WriteLine("")
        End If
        e.Result = record
    End Sub

    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        Try

            'Nothing comes back from _propertyThread_DoWork when the file has no property record
            If e.Result Is Nothing Then
                ' An empty result leaves the property fields blank.
                Exit Sub
            End If

            ' Copies each address and legal field into its text box. An exception here is
            ' swallowed, so boxes filled before it keep their new text and the later boxes keep
            ' their old text.
            uxStreetTextBox.Text = e.Result.PROPSTREET
            uxCityTextBox.Text = e.Result.PROPCITY
            uxStateTextBox.Text = e.Result.PROPSTATE
            uxZipTextBox.Text = e.Result.PROPZIP
            uxCountyTextBox.Text = e.Result.PROPCOUNTY
            uxSubcondoTextBox.Text = e.Result.SUBDCONDO
            uxParcelIdTextBox.Text = e.Result.PARCELID
            uxLegalTextBox.Text = e.Result.SHORTLEGAL
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Collects buyer (BSFLAG "B") and seller ("S") emails for the file into the shared bEmail and
    ''' sEmail fields, adding ", " after each one. The checks are nested: BSEMAIL2 is read only when
    ''' BSEMAIL1 is non-empty, and BSEMAIL3 only when BSEMAIL2 is, so a record with only BSEMAIL2
    ''' adds nothing. Records with any other flag are ignored.
    ''' </summary>
    Private Sub _bsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _bsThread.DoWork
        Dim res As List(Of BSINFO)
        Dim bs As New BsInfoDAL(args(2), dbEngine)
        res = bs.GetRecord(args(1).Trim)
        'Separate buyer/seller email addresses
        Dim offset As Integer
        For Each rec In res
            Select Case rec.BSFLAG
                Case "B"
                    If rec.BSEMAIL1 <> String.Empty Then
                        bEmail &= rec.BSEMAIL1 & ", "
                        If rec.BSEMAIL2 <> String.Empty Then
                            bEmail &= rec.BSEMAIL2 & ", "
                            If rec.BSEMAIL3 <> String.Empty Then
                                bEmail &= rec.BSEMAIL3 & ", "
                            End If
                        End If
                    End If
                Case "S"
                    If rec.BSEMAIL1 <> String.Empty Then
                        sEmail &= rec.BSEMAIL1 & ", "
                        If rec.BSEMAIL2 <> String.Empty Then
                            sEmail &= rec.BSEMAIL2 & ", "
                            If rec.BSEMAIL3 <> String.Empty Then
                                sEmail &= rec.BSEMAIL3 & ", "
                            End If
                        End If
                    End If
            End Select
        Next
        'Remove last comma
        bEmail = bEmail.Trim
        offset = bEmail.LastIndexOf(",")
        If offset <> -1 Then
            bEmail = bEmail.Remove(offset, 1).Insert(offset, String.Empty)
        End If
        sEmail = sEmail.Trim
        offset = sEmail.LastIndexOf(",")
        If offset <> -1 Then
            sEmail = sEmail.Remove(offset, 1).Insert(offset, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the worker finishes, and it is the only place the shared email
    ''' fields reach the text boxes.
    ''' </summary>
    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail
    End Sub

    ''' <summary>
    ''' Gives each item in the drop-down's popup list the control's own font.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub

    Private Sub uxVideo_Click(sender As Object, e As EventArgs) Handles uxVideo.Click
        Process.Start("https://attendee.gotowebinar.com/recording/411012133530993155")
    End Sub

    ''' <summary>
    ''' Cancels the close while any of the five workers is busy, so no completed handler runs
    ''' against a closed form. The user must close the form again after loading ends.
    ''' </summary>
    Private Sub LienSearch_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If _orderTypesThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then e.Cancel = True
    End Sub

    Private Sub LienSearch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If isThreadRunning() Then
            Do While Not isThreadRunning()
                System.Threading.Thread.Sleep(20)
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Checks the same five workers as the Closing handler, so both lists must change together when
    ''' a worker is added.
    ''' </summary>
    Private Function isThreadRunning() As Boolean
        Dim threadRunning As Boolean = False
        If _orderTypesThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then threadRunning = True
        Return threadRunning
    End Function

    ''' <summary>
    ''' Only "Elite Property Research" changes the panels. Every order type turns the estoppel and
    ''' survey boxes off and hides them; type 4 then shows the association group, and the other
    ''' types hide it. The box is turned off before the group's visibility is set because turning it
    ''' off can run uxAddEstoppelCheckBox_ToggleStateChanged, which hides the group. Setting
    ''' visibility afterwards keeps the group shown for type 4.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.SelectedValueChanged
        Select Case partner
            Case "Elite Property Research"
                Select Case uxOrderTypesDropDown.SelectedValue
                    Case 1, 2
                        uxAddEstoppelCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddEstoppelCheckBox.Visible = False
                        uxAddSurveyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddSurveyCheckBox.Visible = False
                        uxAssociationGroupBox.Visible = False
                    Case 4
                        uxAddEstoppelCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddEstoppelCheckBox.Visible = False
                        uxAddSurveyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddSurveyCheckBox.Visible = False
                        uxAssociationGroupBox.Visible = True
                    Case Else
                        uxAddEstoppelCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddEstoppelCheckBox.Visible = False
                        uxAddSurveyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
                        uxAddSurveyCheckBox.Visible = False
                        uxAssociationGroupBox.Visible = False
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Turning the estoppel box off clears all five association fields as well as hiding the group,
    ''' so entries do not survive being unchecked.
    ''' </summary>
    Private Sub uxAddEstoppelCheckBox_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxAddEstoppelCheckBox.ToggleStateChanged
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            uxAssociationName.Text = String.Empty
            uxAssociationNumber.Text = String.Empty
            uxAssociationContact.Text = String.Empty
            uxAssociationEmail.Text = String.Empty
            uxAssociationPhone.Text = String.Empty
            uxAssociationGroupBox.Visible = False
        Else
            uxAssociationGroupBox.Visible = True
        End If
    End Sub
End Class

''' <summary>
''' Holds the request fields for an order submission. If it is serialized with JavaScriptSerializer
''' like the other requests here, each field name becomes a JSON key exactly as spelled, so renaming
''' a field changes the payload. Dates are held as strings, so their format is whatever the caller
''' writes.
''' </summary>
Public Class EPRLienRequest
    Public emailAddress As String

    Public CCMasterID As Long

    Public ClientID As Integer

    Public productid As Integer

    Public companyid As Integer

    Public closingDate As String

    Public rushOrder As Boolean

    Public comment As String

    Public needByDate As String

    Public add_estoppel As Boolean

    Public add_survey As Boolean

    Public assoc_contact As String

    Public assoc_no As String

    Public assoc_contact_email As String

    Public assoc_contact_phone As String

    Public assoc_name As String

    Public optional_comment As String

    Public productName As String

    Public type_of_survey As String

    Public survey_needed_date As String

    Public title_insurance As String

End Class

''' <summary>
''' Holds the reply to an order submission. Result and ErrorDescription follow the order-types
''' response, and it adds errors, credentialsValid and OrderID.
''' </summary>
Public Class EPRSubmitOrderResponse
    Public Result As Result
    Public errors As Errors
    Public ErrorDescription As String
    Public credentialsValid As Boolean
    Public OrderID As String
End Class
