' Drives a partner order screen for one deal, with one mode per PropLogixSelection value (0 to 4).
' SetupPartnerScreen starts background workers that fetch the deal's partner documents and the
' partner's order types and product options from the API, and adjusts labels for the mode. Each
' worker's DoWork runs off the UI thread and hands its result to RunWorkerCompleted, through
' e.Result or through shared fields such as productTypes, bEmail and sEmail. RunWorkerCompleted
' binds the grid, list box and dropdown. The property and buyer/seller workers read deal data
' through DAL classes using args, and the close handlers hold the form open while workers run.
Imports System.ComponentModel
Imports IxmeFen
Imports System.IO
Imports System.Net
Imports welteTix.ccLink
Imports System.Web.Script.Serialization

Partial Public Class PropLogixLienSearch
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Enables or disables the View, Hold and Cancel command cells per row. Telerik reuses cell
    ''' elements as the grid scrolls, so each branch sets Enabled explicitly instead of relying on a
    ''' default.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        Dim colName As String = e.CellElement.ColumnInfo.Name
        Select Case colName

            Case "View"
                ' View is usable only when the row has a stored document name.
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If

                '' Hold command
            Case "Hold"
                Dim row = e.Row
                ' Hold is blocked once an order is canceled (either spelling), already held or
                ' complete.
                If row.Cells("OrderStatus").Value = "Canceled" OrElse row.Cells("OrderStatus").Value = "Cancelled" OrElse row.Cells("OrderStatus").Value = "Held" OrElse row.Cells("OrderStatus").Value = "Canceled" OrElse row.Cells("OrderStatus").Value = "Complete" Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If

                '' Cancel Command
            Case "Cancel"
                Dim row = e.Row
                ' Cancel stays available for complete orders, unlike Hold, but not for canceled or
                ' held ones.
                If row.Cells("OrderStatus").Value = "Canceled" OrElse row.Cells("OrderStatus").Value = "Cancelled" OrElse row.Cells("OrderStatus").Value = "Held" OrElse row.Cells("OrderStatus").Value = "Canceled" Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If

        End Select

        '' I'm not 100% sure why this doesn't blank out the image icon for these commands,but the below takes care of it. Doesn't seem right to me 
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim element As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If element IsNot Nothing Then
                ' When the command button carries an image, its fill and border are collapsed so
                ' only the icon shows.
                If DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    element.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    element.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub


    Private Sub PropLogixLienSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo
    End Sub


    ''' <summary>
    ''' Opens RadForm1 modally with the current credentials, document id, archive path and client
    ''' ids, and RadForm1 does the cloud read. Any exception is reported in a message box rather
    ''' than propagated.
    ''' </summary>
    Private Sub DownloadDocumentFromCloud(ByVal clientNo As String, ByVal fileNo As String, ByVal docId As String, ByVal archivePath As String)
        Try
            'READ DOCUMENT FROM CLOUD
            Using rForm As RadForm1 = New RadForm1
                rForm.creds = creds
                rForm.docId = docId
                rForm.archivePath = archivePath
                rForm.ccMasterId = ccMasterId
                rForm.clientId = clientId
                rForm.ShowDialog()
            End Using
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' ChangeCollaborationCredentials returns the credential set to keep. The partner login box
        ' and the whole screen are then refreshed from it.
        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

    ''' <summary>
    ''' Starts the document, saved-document and order-type workers, then relabels the form for the
    ''' current mode. Mode 0 keeps the designer layout. If one of the workers is still busy,
    ''' RunWorkerAsync throws, and the empty Catch then skips the label changes below.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try
            Me.uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            _lienSearchDocuments.RunWorkerAsync()
            _savedDocumentsThread.RunWorkerAsync()
            _orderTypesPropLogix.RunWorkerAsync()

            ' Modes 3 and 4 reuse the lien search layout for payoff and curative orders, so the
            ' Update column is hidden in both.
            If PropLogixSelection = 3 Then
                uxHasHELOC.Visible = True
                uxLienSearchDocumentsGroupBox.Text = "Payoff Documents"
                uxGetLienSearchButton.Text = "Submit Order"
                uxLienSearchDocumentsGridView.Columns("Update").IsVisible = False
            ElseIf PropLogixSelection = 4 Then
                uxPayoffCheckBox.Visible = False
                uxOrderTypesLabel.Visible = False
                uxOrderTypesDropDown.Visible = False
                uxLienSearchDocumentsGroupBox.Text = "Curative Documents"
                uxGetLienSearchButton.Text = "Submit Order"
                uxLienSearchDocumentsGridView.Columns("Update").IsVisible = False
            End If

            Select Case PropLogixSelection
                Case 1
                    uxPayoffCheckBox.Visible = False
                    uxGetLienSearchButton.Text = "Get HOA ID"
                Case 2
                    uxPayoffCheckBox.Visible = False
                    uxGetLienSearchButton.Text = "Get Tax Certificate"
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on a worker thread and makes two GETs. The order-type dictionary becomes e.Result for
    ''' the dropdown. The product-option dictionary is written to the productTypes field, which
    ''' RunWorkerCompleted reads after this returns.
    ''' </summary>
    Private Sub _orderTypesPropLogix_DoWork(sender As Object, e As DoWorkEventArgs) Handles _orderTypesPropLogix.DoWork
        ' Starts as an empty dictionary, so e.Result is still a usable, empty data source if the
        ' first call fails.
        Dim products As New Dictionary(Of String, String)

        Try
            ''Get OrderTypes
            Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("user/LienSearch/PropLogix/GetPropLogixOrderTypes"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' MaxJsonLength is raised to Integer.MaxValue so large responses are not rejected by
            ' the serializer's default size limit.
            Dim orderTypeJss = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}


            Using reader As New StreamReader(request.GetResponse().GetResponseStream())

                Dim respText As String = reader.ReadToEnd()

                products = orderTypeJss.Deserialize(Of Dictionary(Of String, String))(respText)
            End Using

            'product types
            request = WebRequest.Create(APIFunctions.MakeRequestPath("user/LienSearch/PropLogix/GetPropLogixLienProductOptions"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim response As New LienSearchOrderTypesResponse

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())

                Dim respText As String = reader.ReadToEnd()
                productTypes = orderTypeJss.Deserialize(Of Dictionary(Of String, String))(respText)
            End Using

        Catch ex As Exception
            ' A failure in either call lands here. productTypes keeps whatever value it had
            ' before.
            MsgBox("Error getting order types: " & ex.Message)
        End Try
        ' Set outside the Try so the completed handler always receives a dictionary.
        e.Result = products
    End Sub

    ''' <summary>
    ''' Binds the results of the order-types worker on the UI thread, then preselects the order type
    ''' that matches the mode.
    ''' </summary>
    Private Sub _orderTypesPropLogix_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _orderTypesPropLogix.RunWorkerCompleted
        Try
            ' I'd like to check if i'm dealing with the updatesearch option
            ' and empty out the listbox then repopulate it with product types from partner - focus
            If PropLogixSelection <> 3 AndAlso PropLogixSelection <> 4 Then
                Me.uxProductTypesListBox.BeginUpdate()
                Me.uxProductTypesListBox.SortDescriptors.Clear()
                ' Sorting by Key lists the options alphabetically by their display text.
                Me.uxProductTypesListBox.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("Key", System.ComponentModel.ListSortDirection.Ascending))
                Me.uxProductTypesListBox.EnableSorting = True
                Me.uxProductTypesListBox.DisplayMember = "Key"
                Me.uxProductTypesListBox.ValueMember = "Value"
                Me.uxProductTypesListBox.DataSource = productTypes
                Me.uxProductTypesListBox.SelectedIndex = 0
                ' Copies each item's display text into its Key. SelectProductOptions then finds
                ' items with FindItemByKey using the option names the API returns.
                For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxProductTypesListBox.Items
                    itm.Key = itm.Text
                Next
                Me.uxProductTypesListBox.EndUpdate()
            End If
            uxOrderTypesDropDown.BeginUpdate()
            uxOrderTypesDropDown.DisplayMember = "Key"
            uxOrderTypesDropDown.ValueMember = "Value"
            ' e.Result is the order-type dictionary from DoWork, so each entry shows its Key and
            ' carries its Value.
            uxOrderTypesDropDown.DataSource = e.Result
            uxOrderTypesDropDown.EndUpdate()

            'code to mapp defaultSearchTypes to the PropLogix values
            Select Case PropLogixSelection
                ' Modes 0 to 2 select by Value, the string codes returned by the order-type call.
                Case 0
                    'Lien Search
                    uxOrderTypesDropDown.SelectedValue = "1"
                Case 1
                    'HOAID (new)
                    uxOrderTypesDropDown.SelectedValue = "31"
                Case 2
                    'Tax Lookup
                    uxOrderTypesDropDown.SelectedValue = "29"
                Case 3
                    'payment tracking
                    For Each item As Telerik.WinControls.UI.RadListDataItem In uxOrderTypesDropDown.Items
                        ' Matches on lower-cased text, so either wording of the tracking order
                        ' type is accepted. The dropdown is then locked so the user cannot change
                        ' it.
                        If item.Text.ToLower = "release tracking" OrElse item.Text.ToLower = "payoff tracking" Then
                            item.Selected = True
                            uxOrderTypesDropDown.ReadOnly = True
                            Exit For
                        End If
                    Next
                Case 4
                    'title curative
                    For Each item As Telerik.WinControls.UI.RadListDataItem In uxOrderTypesDropDown.Items
                        ' Same approach for curative orders: the first matching text is selected
                        ' and the dropdown becomes read-only.
                        If item.Text.ToLower = "curative services" OrElse item.Text.ToLower = "title curative" Then
                            item.Selected = True
                            uxOrderTypesDropDown.ReadOnly = True
                            Exit For

                        End If
                    Next
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the deal's client and file numbers to the document endpoint for the current mode. The
    ''' JSON reply is deserialized into that mode's record list and passed on as e.Result.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim response As Object = Nothing
        Dim request As WebRequest = Nothing

        Try

            'READ DOCUMENTS FROM DB FOR SELECTED DEAL
            Select Case PropLogixSelection
                Case 0
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))
                    ' Each branch also seeds response with an empty list of the right type. If a
                    ' later step throws, the grid is still bound to an empty list. If the mode is
                    ' outside 0 to 4, request stays Nothing, the next line throws, and e.Result
                    ' ends up Nothing.
                    response = New List(Of ccLink.tblLienSearch)
                Case 1
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/HOAID/GetHOAIDDocumentsByPartner"))
                    response = New List(Of tblHOAID)
                Case 2
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TaxCertificate/GetTaxCertificateDocumentsByPartner"))
                    response = New List(Of tblTaxCertificate)
                Case 3
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/PaymentTracking/GetPaymentTrackingDocumentsByPartner"))
                    response = New List(Of tblPaymentTracking)
                Case 4
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleCurative/GetTitleCurativeDocumentsByPartner"))
                    response = New List(Of tblTitleCurative)

            End Select

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim dReq As New LienSearchGetDocumentsRequest
            With dReq
                ' args(0) is sent as the client number and the trimmed args(1) as the file number.
                ' The same args(1) keys the property and buyer/seller lookups.
                .ClientNo = args(0)
                .FileNo = args(1).Trim
                .LienSearchPartner = partner
                ' Internal partner codes are mapped to the names the API expects. For example,
                ' "PDR" becomes "PropertyDebtResearch", and both "ProLienSearch" and "PropLogix"
                ' become "PropLogix". Any other value is sent unchanged.
                Select Case partner
                    Case "PDR"
                        .LienSearchPartner = "PropertyDebtResearch"
                    Case "ProLienSearch", "PropLogix"
                        .LienSearchPartner = "PropLogix"
                End Select

            End With


            Dim js As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim reqText As String = js.Serialize(dReq)
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(reqText)
            ' ContentLength is set from the UTF-8 byte count, not the string length, so multi-byte
            ' characters are counted correctly before the body is written.
            request.ContentLength = buffer.Length
            Using reqstream = request.GetRequestStream()
                reqstream.Write(buffer, 0, buffer.Length)
            End Using

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim respText As String = reader.ReadToEnd()
                Select Case PropLogixSelection
                    Case 0
                        response = js.Deserialize(Of List(Of ccLink.tblLienSearch))(respText)
                    Case 1
                        response = js.Deserialize(Of List(Of tblHOAID))(respText)
                    Case 2
                        response = js.Deserialize(Of List(Of tblTaxCertificate))(respText)
                    Case 3
                        response = js.Deserialize(Of List(Of tblPaymentTracking))(respText)
                    Case 4
                        response = js.Deserialize(Of List(Of tblTitleCurative))(respText)

                End Select


            End Using

        Catch ex As Exception

            ' The error is both logged to the console and shown. Because response keeps its seeded
            ' empty list, the grid binds empty rows instead of failing.
            Console.WriteLine(ex.Message)
            MsgBox("Error getting documents: " & ex.Message)
        End Try

        e.Result = response
    End Sub

    ''' <summary>
    ''' Binds the document list on the UI thread, makes the first row current when there is one,
    ''' resizes columns and stops the waiting bar that SetupPartnerScreen started.
    ''' </summary>
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = True
        uxLienSearchDocumentsGridView.Columns("Hold").IsVisible = True
        Me.uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        ' Columns come from the designer, so the grid does not generate columns from the bound
        ' record type, which differs by mode.
        Me.uxLienSearchDocumentsGridView.AutoGenerateColumns = False


        Me.uxLienSearchDocumentsGridView.DataSource = e.Result

        ' The rule matches rows with an empty Documentname and colors the View cell sky blue. It
        ' is added in the disabled state. The third argument limits it to the cell instead of the
        ' whole row.
        Dim expressionFormatting As Telerik.WinControls.UI.ExpressionFormattingObject = New Telerik.WinControls.UI.ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        expressionFormatting.Enabled = False
        expressionFormatting.CellBackColor = Color.SkyBlue
        Me.uxLienSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(expressionFormatting)
        If Not e.Result Is Nothing Then

            ' e.Result is typed Object, so Count is resolved late-bound against the bound list. A
            ' Nothing result skips the current-row step.
            If e.Result.Count > 0 Then
                Me.uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
        End If
        Me.uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(Me.uxLienSearchDocumentsGridView)

        Me.uxFilesWaitingBar.StopWaiting()
        Me.uxFilesWaitingBar.Visible = False

    End Sub
    ''' <summary>
    ''' Reads the deal's property record through PropertyDAL, using args(2) and the shared dbEngine,
    ''' keyed by the trimmed file number.
    ''' </summary>
    Private Sub _propertyThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _propertyThread.DoWork
        Dim propDal As New PropertyDAL(args(2), dbEngine)
        Dim property1 As [PROPERTY] = propDal.GetRecord(args(1).Trim, 1)
        e.Result = property1

    End Sub

    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        ' Property fields are read late-bound from e.Result. If the lookup returned Nothing or
        ' failed, the empty Catch leaves the text boxes unchanged.
        Try
            Me.uxStreetTextBox.Text = e.Result.PROPSTREET
            Me.uxCityTextBox.Text = e.Result.PROPCITY
            Me.uxStateTextBox.Text = e.Result.PROPSTATE
            Me.uxZipTextBox.Text = e.Result.PROPZIP
            Me.uxCountyTextBox.Text = e.Result.PROPCOUNTY
            ''Property information
            Me.uxSubcondoTextBox.Text = e.Result.SUBDCONDO
            Me.uxParcelIdTextBox.Text = e.Result.PARCELID
            Me.uxLegalTextBox.Text = e.Result.SHORTLEGAL
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds comma-separated buyer ("B") and seller ("S") email lists into the bEmail and sEmail
    ''' fields, which RunWorkerCompleted copies to the form. Other flags are ignored. The fields are
    ''' appended to and not reset here.
    ''' </summary>
    Private Sub _bsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _bsThread.DoWork
        Dim bsDal As New BsInfoDAL(args(2), dbEngine)
        Dim bsinfos As List(Of ccLink.BSINFO) = bsDal.GetRecord(args(1).Trim)


        For Each bsinfo In bsinfos
            Select Case bsinfo.BSFLAG
                ' For each buyer record, emails are taken in order and collection stops at the
                ' first blank slot. For example, if EMAIL1 is filled and EMAIL2 is blank, EMAIL3
                ' is skipped even if set.
                Case "B"
                    If bsinfo.BSEMAIL1 = String.Empty Then
                        Continue For
                    End If
                    bEmail &= bsinfo.BSEMAIL1 & ", "
                    If bsinfo.BSEMAIL2 = String.Empty Then
                        Continue For
                    End If
                    bEmail &= bsinfo.BSEMAIL2 & ", "
                    If bsinfo.BSEMAIL3 = String.Empty Then
                        Continue For
                    End If
                    bEmail &= bsinfo.BSEMAIL3 & ", "
                Case "S"
                    ' The nested checks give sellers the same stop-at-first-blank rule as buyers.
                    If bsinfo.BSEMAIL1 <> String.Empty Then
                        sEmail &= bsinfo.BSEMAIL1 & ", "
                        If bsinfo.BSEMAIL2 <> String.Empty Then
                            sEmail &= bsinfo.BSEMAIL2 & ", "
                            If bsinfo.BSEMAIL3 <> String.Empty Then
                                sEmail &= bsinfo.BSEMAIL3 & ", "
                            End If
                        End If
                    End If
            End Select
        Next
        Dim index As Integer
        ' Trim drops the trailing space and LastIndexOf finds the final comma, which is then
        ' removed. For example, "a@x, b@y, " becomes "a@x, b@y,", which becomes "a@x, b@y". With
        ' no emails, the string is empty and nothing is removed.
        bEmail = bEmail.Trim()
        index = bEmail.LastIndexOf(",")
        If index <> -1 Then
            bEmail = bEmail.Remove(index, 1).Insert(index, System.String.Empty)
        End If
        sEmail = sEmail.Trim()
        index = sEmail.LastIndexOf(",")
        If index <> -1 Then
            sEmail = sEmail.Remove(index, 1).Insert(index, System.String.Empty)
        End If

    End Sub

    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        Me.uxBuyerEmail.Text = bEmail
        Me.uxSellerEmail.Text = sEmail

    End Sub
    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        ' Gives each dropdown entry the dropdown's own font.
        args.VisualItem.Font = Me.uxOrderTypesDropDown.Font
    End Sub

    Private Sub PropLogixLienSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The form cannot close while any of the five workers is busy, so no completed handler
        ' runs against a closed form.
        If _orderTypesPropLogix.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    Private Sub PropLogixLienSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' isThreadRunning checks four workers. The order-types worker is covered only by the
        ' Closing handler above.
        If isThreadRunning() Then
            While (Not isThreadRunning())
                System.Threading.Thread.Sleep(20)
            End While
        End If

    End Sub

    Private Function isThreadRunning() As Boolean
        Dim result = False
        If _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _propertyThread.IsBusy OrElse _bsThread.IsBusy Then
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Checks the default product options for an order type, under a wait cursor for the duration
    ''' of the call.
    ''' </summary>
    Private Sub SelectProductOptions(orderType As String)
        ''Get Product Options
        Using waitcur As New WaitCursor()
            Try
                ' The order type is appended to the query string as given.
                Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("user/LienSearch/PropLogix/GetPropLogixDefaultProductOptionsByOrderType?OrderType=" & orderType))
                request.Method = "GET"
                request.Timeout = 60000

                request.ContentType = "application/json"

                Dim orderTypeJss = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
                Dim productOptions As List(Of String)

                Using reader As New StreamReader(request.GetResponse().GetResponseStream())

                    Dim respText As String = reader.ReadToEnd()
                    productOptions = orderTypeJss.Deserialize(Of List(Of String))(respText)
                End Using

                ' Clears previous checks first, so only the defaults for this order type stay
                ' checked.
                Me.uxProductTypesListBox.UncheckAllItems()
                For Each item In productOptions
                    Dim lvDataItem As Telerik.WinControls.UI.ListViewDataItem = Nothing
                    ' Finds each item by the Key that the order-types completed handler set to its
                    ' display text. Names with no matching item are skipped.
                    lvDataItem = uxProductTypesListBox.FindItemByKey(item)
                    If Not lvDataItem Is Nothing Then
                        uxProductTypesListBox.SelectedItem = lvDataItem
                        uxProductTypesListBox.SelectedItem.CheckState = Telerik.WinControls.Enumerations.ToggleState.On
                    End If
                Next
                ' Selection is reset to the first item after checking. Check states are kept, so
                ' the defaults stay marked.
                uxProductTypesListBox.SelectedIndex = 0
            Catch ex As Exception
                MessageBox.Show("Error getting default product options: " & ex.Message)
            End Try

        End Using

    End Sub

End Class
