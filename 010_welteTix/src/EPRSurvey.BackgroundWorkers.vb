' Loads order types, survey types, partner documents, property details and buyer/seller e-mail
' addresses on BackgroundWorkers, then binds each result to controls in the matching
' RunWorkerCompleted handler. Each DoWork reads shared form state (partner, args, creds,
' credsCollab) and hands its data back through e.Result, except the buyer/seller worker, which
' fills the bEmail and sEmail fields that its completion handler copies into text boxes. The
' web-backed workers POST a JSON body to a path built by APIFunctions.MakeRequestPath and
' deserialize the JSON reply with the same JavaScriptSerializer. The form will not close while any
' of the workers it checks is busy.
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class EPRSurvey
    Inherits Telerik.WinControls.UI.RadForm

#Region "Background Workers"

    ''' <summary>
    ''' Builds the order-type list for the current partner. The lien-search partners get it from the
    ''' API, "EliteSurvey" gets a one-item list built locally, and any other partner exits without
    ''' setting e.Result, so the completion handler sees Nothing and leaves the dropdown's data
    ''' source alone.
    ''' </summary>
    Private Sub _orderTypesThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _orderTypesThread.DoWork
        Dim req As System.Net.WebRequest = Nothing
        Dim results As New LienSearchOrderTypesResponse
        Try
            Select Case partner
                Case "PDR", "ClearChoice", "AbramowitzPropertyResearch", "TargetLien", "EntrustPropertyResearch", "IntegrityLienSearch", "ILS"
                    'get request
                    Select Case partner
                        ' Only the endpoint path differs by partner: "TargetLien" maps to a
                        ' TargetPropertyResearch path, and "ILS" shares the IntegrityLienSearch
                        ' path.
                        Case "PDR"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))
                        Case "ClearChoice"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/ClearChoice/GetOrderTypes"))
                        Case "AbramowitzPropertyResearch"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/AbramowitzPropertyResearch/GetOrderTypes"))
                        Case "TargetLien"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/TargetPropertyResearch/GetOrderTypes"))
                        Case "EntrustPropertyResearch"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/EntrustPropertyResearch/GetOrderTypes"))
                        Case "IntegrityLienSearch", "ILS"
                            req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/IntegrityLienSearch/GetOrderTypes"))
                    End Select
                    ' Method, timeout (60000 ms, i.e. 60 seconds) and content type are the same
                    ' for every partner.
                    req.Method = "POST"
                    req.Timeout = 60000
                    req.ContentType = "application/json"

                    Dim model = New LienSearchOrderTypesRequest
                    With model
                        ' args(0) carries the client number and args(1) the file number, which is
                        ' trimmed before sending; the other workers read the same args indexes.
                        .ClientNo = args(0)
                        .EmailID = creds.userName
                        .FileNo = args(1).Trim
                        ' Collaboration credentials are optional; without them the two lien-search
                        ' credential fields keep their default values in the JSON.
                        If Not credsCollab Is Nothing Then
                            .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                            .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                        End If
                        .LienSearchPartner = partner
                        .Password = creds.userPassword
                    End With

                    'send json
                    Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()
                    ' Raised to the Int32 limit so a large body or reply does not exceed the
                    ' serializer's default length limit.
                    jss.MaxJsonLength = Int32.MaxValue
                    Dim sJSON = jss.Serialize(model)
                    Dim byteData() As Byte = System.Text.Encoding.UTF8.GetBytes(sJSON)
                    ' ContentLength is the UTF-8 byte count, not the character count, and must be
                    ' set before the request stream is opened; a multi-byte character in any field
                    ' makes the two counts differ.
                    req.ContentLength = byteData.Length

                    Using postStream As IO.Stream = req.GetRequestStream()
                        postStream.Write(byteData, 0, byteData.Length)
                    End Using
                    ' GetResponse throws for an unreachable host or an error status, which lands
                    ' in the Catch below.
                    Using sr = New IO.StreamReader(req.GetResponse.GetResponseStream())
                        Dim json = sr.ReadToEnd()
                        results = jss.Deserialize(Of LienSearchOrderTypesResponse)(json)
                    End Using
                    ' On a reply other than Success, Exit Sub skips the final e.Result assignment,
                    ' so the completion handler receives Nothing rather than the failed response.
                    If Not results.Result = Result.Success Then
                        errorDesc = "**ERROR**"
                        MessageBox.Show("Could not load Order Types" & vbNewLine & results.ErrorDescription)
                        Exit Sub
                    End If
                ' No request is sent here: the list always holds one entry, ID 6 with description
                ' "Survey", and e.Result is set before Exit Sub.
                Case "EliteSurvey"
                    Dim lst = New List(Of OrderType)
                    Dim ot = New OrderType
                    ot = New OrderType
                    ot.OrderTypeID = 6
                    ot.OrderTypeDescription = "Survey"
                    lst.Add(ot)

                    results.Result = Result.Success
                    results.OrderTypes = lst.ToArray
                    e.Result = results
                    Exit Sub
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            errorDesc = "**ERROR**"
            MessageBox.Show("Could not load Order Types" & vbNewLine & ex.Message)
        End Try

        ' If an exception was raised, this still hands back the empty response created at the
        ' start.
        e.Result = results
    End Sub
    ''' <summary>
    ''' Binds the fetched order types when a result exists, then always binds the three fixed survey
    ''' types; each BeginUpdate/EndUpdate pair keeps a dropdown from redrawing while its members and
    ''' source change.
    ''' </summary>
    Private Sub _orderTypesThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _orderTypesThread.RunWorkerCompleted
        uxOrderTypesDropDown.BeginUpdate()
        uxOrderTypesDropDown.DisplayMember = "OrderTypeDescription"
        uxOrderTypesDropDown.ValueMember = "OrderTypeID"
        If Not e.Result Is Nothing Then

            ' e.Result is typed Object, so OrderTypes is resolved by late binding at run time.
            uxOrderTypesDropDown.DataSource = e.Result.OrderTypes
        End If
        uxOrderTypesDropDown.EndUpdate()

        uxSurveyType.BeginUpdate()

        uxSurveyType.DisplayMember = "SurveyTypeDescription"
        uxSurveyType.ValueMember = "SurveyTypeID"

        ' The survey list is fixed and independent of the worker's result; each entry uses the
        ' same text for ID and description, so SelectedValue is the visible text.
        Dim surveylist As New List(Of SurveyType)
        Dim surveyobj As New SurveyType
        Dim surveyobj1 As New SurveyType
        Dim surveyobj2 As New SurveyType

        'Boundary Survey
        surveyobj = New SurveyType
        surveyobj.SurveyTypeID = "Boundary Survey"
        surveyobj.SurveyTypeDescription = "Boundary Survey"
        surveylist.Add(surveyobj)

        'Add survey Elevation Certificate
        surveyobj1 = New SurveyType
        surveyobj1.SurveyTypeID = "Elevation Certificate"
        surveyobj1.SurveyTypeDescription = "Elevation Certificate"
        surveylist.Add(surveyobj1)

        'Add survey Not In Flood Zone
        surveyobj2 = New SurveyType
        surveyobj2.SurveyTypeID = "Not In Flood Zone"
        surveyobj2.SurveyTypeDescription = "Not In Flood Zone"
        surveylist.Add(surveyobj2)

        uxSurveyType.DataSource = surveylist.ToArray()
        uxSurveyType.EndUpdate()
    End Sub

    ''' <summary>
    ''' Fetches the file's lien-search documents from the API; on any failure the empty list created
    ''' first is returned, so the grid binds to no rows rather than to Nothing.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork

        Dim results As New List(Of ccLink.tblLienSearch)
        Try

            'get request
            Dim req = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))
            req.Method = "POST"
            req.Timeout = 60000
            req.ContentType = "application/json"

            Dim model = New LienSearchGetDocumentsRequest
            With model
                .ClientNo = args(0)
                .FileNo = args(1).Trim
                .LienSearchPartner = partner
                ' For this call only, "PDR" is sent under a different partner string; every other
                ' partner value passes through unchanged.
                Select Case partner
                    Case "PDR"
                        .LienSearchPartner = "PropertyDebtResearch"
                End Select

            End With

            'send json
            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()
            jss.MaxJsonLength = Int32.MaxValue
            Dim sJSON = jss.Serialize(model)
            Dim byteData() As Byte = System.Text.Encoding.UTF8.GetBytes(sJSON)
            req.ContentLength = byteData.Length

            Using postStream As IO.Stream = req.GetRequestStream()
                postStream.Write(byteData, 0, byteData.Length)
            End Using
            Using sr = New IO.StreamReader(req.GetResponse.GetResponseStream())
                Dim json = sr.ReadToEnd()
                results = jss.Deserialize(Of List(Of ccLink.tblLienSearch))(json)
            End Using


        Catch ex As Exception
            Console.WriteLine(ex.Message)
            MessageBox.Show("Could not load documents" & vbNewLine & ex.Message)
        End Try

        e.Result = results

    End Sub
    ''' <summary>
    ''' Hides the PartnerOrderId and Hold columns, shows AddDocument only when partner equals "Elite
    ''' Property Research", then binds the documents with column generation off so only the
    ''' predefined columns appear.
    ''' </summary>
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        Dim grdcol1 As GridViewColumn = uxLienSearchDocumentsGridView.Columns("PartnerOrderId")
        grdcol1.IsVisible = False

        Dim grdcol2 As GridViewColumn = uxLienSearchDocumentsGridView.Columns("Hold")
        grdcol2.IsVisible = False
        If partner = "Elite Property Research" Then
            Dim grdcol3 As GridViewColumn = uxLienSearchDocumentsGridView.Columns("AddDocument")
            grdcol3.IsVisible = True
        End If

        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        uxLienSearchDocumentsGridView.DataSource = e.Result

        ' The rule is created with Enabled = False, so it adds no SkyBlue coloring to the View
        ' column unless something enables it.
        Dim expressionFormattingObject31 As ExpressionFormattingObject = New ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        expressionFormattingObject31.Enabled = False
        expressionFormattingObject31.CellBackColor = Color.SkyBlue
        Dim grdcol As GridViewColumn = uxLienSearchDocumentsGridView.Columns("View")
        grdcol.ConditionalFormattingObjectList.Add(expressionFormattingObject31)
        ' The Count check guards ChildRows(0), which has no element for an empty result; when rows
        ' are present the first becomes current.
        If Not e.Result Is Nothing AndAlso e.Result.Count > 0 Then
            uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ' Sizing runs after EndUpdate, once the rows are bound; the waiting bar is then stopped
        ' and hidden.
        HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the property record for the trimmed file number from the database selected by args(2);
    ''' a Nothing record is passed on as is.
    ''' </summary>
    Private Sub _propertyThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _propertyThread.DoWork
        Dim pdal = New PropertyDAL(args(2), dbEngine)
        Dim props = pdal.GetRecord(args(1).Trim, 1)
        If props Is Nothing Then
            Console.WriteLine("")
        End If
        e.Result = props
    End Sub
    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        Try
            If e.Result Is Nothing Then
                ' A missing record leaves the address fields empty.
            Else
                ' Fields are read by late binding from the record object; any failure is shown in
                ' a message box instead of propagating.
                uxStreetTextBox.Text = e.Result.PROPSTREET
                uxCityTextBox.Text = e.Result.PROPCITY
                uxStateTextBox.Text = e.Result.PROPSTATE
                uxZipTextBox.Text = e.Result.PROPZIP
                uxCountyTextBox.Text = e.Result.PROPCOUNTY
                uxSubcondoTextBox.Text = e.Result.SUBDCONDO

                uxParcelIdTextBox.Text = e.Result.PARCELID
                uxLegalTextBox.Text = e.Result.SHORTLEGAL
            End If
        Catch ex As Exception
            MessageBox.Show("Could not load property information" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Collects the non-empty e-mail addresses of records flagged "B" into bEmail and "S" into
    ''' sEmail, each followed by ", "; records with any other flag are skipped. Results go into
    ''' these form fields, not e.Result.
    ''' </summary>
    Private Sub _bsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _bsThread.DoWork

        Dim bsdal = New BsInfoDAL(args(2), dbEngine)
        Dim records = bsdal.GetRecord(args(1).Trim)
        For Each bs In records
            Select Case bs.BSFLAG
                Case "B"
                    If Not bs.BSEMAIL1 = String.Empty Then
                        bEmail &= bs.BSEMAIL1 & ", "
                    End If
                    If Not bs.BSEMAIL2 = String.Empty Then
                        bEmail &= bs.BSEMAIL2 & ", "
                    End If
                    If Not bs.BSEMAIL3 = String.Empty Then
                        bEmail &= bs.BSEMAIL3 & ", "
                    End If
                Case "S"
                    ' sEmail
                    If Not bs.BSEMAIL1 = String.Empty Then
                        sEmail &= bs.BSEMAIL1 & ", "
                    End If
                    If Not bs.BSEMAIL2 = String.Empty Then
                        sEmail &= bs.BSEMAIL2 & ", "
                    End If
                    If Not bs.BSEMAIL3 = String.Empty Then
                        sEmail &= bs.BSEMAIL3 & ", "
                    End If
            End Select
        Next

        'strip off last comma
        bEmail = bEmail.Trim
        ' Trim drops the final space and LastIndexOf finds the trailing comma: "a@x, b@x, "
        ' becomes "a@x, b@x," and then "a@x, b@x". With no addresses there is no comma and the
        ' string is left unchanged.
        Dim idx = bEmail.LastIndexOf(",")
        If Not idx = -1 Then
            bEmail = bEmail.Remove(idx, 1).Insert(idx, String.Empty)
        End If

        sEmail = sEmail.Trim
        idx = sEmail.LastIndexOf(",")
        If Not idx = -1 Then
            sEmail = sEmail.Remove(idx, 1).Insert(idx, String.Empty)
        End If

    End Sub
    ''' <summary>
    ''' Runs only after DoWork returns, so both strings are complete when copied.
    ''' </summary>
    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail
    End Sub

#End Region

    ''' <summary>
    ''' Gives each list item the dropdown's own font so items match the control.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub

    Private Sub uxVideo_Click(sender As Object, e As EventArgs) Handles uxVideo.Click
        Process.Start("https://attendee.gotowebinar.com/recording/411012133530993155")
    End Sub

    ''' <summary>
    ''' Cancels closing while any checked worker is busy; the user has to wait for the workers to
    ''' finish before the form can close.
    ''' </summary>
    Private Sub LienSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If _orderTypesThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    Private Sub LienSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If isThreadRunning() Then
            While Not isThreadRunning()
                System.Threading.Thread.Sleep(20)
            End While
        End If
    End Sub

    ''' <summary>
    ''' True when any of the five workers reports IsBusy.
    ''' </summary>
    Private Function isThreadRunning() As Boolean
        Dim bValue As Boolean = False
        If _orderTypesThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then
            bValue = True
        End If
        Return bValue
    End Function

    ''' <summary>
    ''' Applies only when partner equals "Elite Property Research". Order type 1 or 2 shows the
    ''' estoppel checkbox, 4 shows the association group, and any other value (a Nothing selection
    ''' included) hides both; every branch resets both checkboxes to Off and hides the survey
    ''' checkbox.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.SelectedValueChanged
        If partner = "Elite Property Research" Then
            Dim orderTypeID = uxOrderTypesDropDown.SelectedValue
            If orderTypeID = 1 OrElse orderTypeID = 2 Then
                uxAddEstoppelCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddEstoppelCheckBox.Visible = True
                uxAddSurveyCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddSurveyCheckBox.Visible = False
                uxAssociationGroupBox.Visible = False
            ElseIf orderTypeID = 4 Then
                uxAddEstoppelCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddEstoppelCheckBox.Visible = False
                uxAddSurveyCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddSurveyCheckBox.Visible = False
                uxAssociationGroupBox.Visible = True
            Else
                uxAddEstoppelCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddEstoppelCheckBox.Visible = False
                uxAddSurveyCheckBox.ToggleState = Enumerations.ToggleState.Off
                uxAddSurveyCheckBox.Visible = False
                uxAssociationGroupBox.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning the estoppel checkbox on reveals the association group; turning it off leaves the
    ''' group as it was, so the branches above set the group's visibility themselves.
    ''' </summary>
    Private Sub uxAddEstoppelCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAddEstoppelCheckBox.ToggleStateChanged
        If args.ToggleState <> Enumerations.ToggleState.Off Then
            uxAssociationGroupBox.Visible = True
        End If
    End Sub


End Class
