' Shows and submits a title-search update for one file. On load it asks the web API for a
' disclaimer and a list of update types, and fills the grid with saved documents. On submit it
' uploads each checked PDF or RTF row, posts the update request with the collected document IDs,
' and for a "datedown" update adds a required-item record through CritItemsDAL. The caller must
' set args, creds, orderId, ClientID and ccMasterID before the form loads, because Load reads all
' of them.
Imports welteTix.ccLink
Imports Newtonsoft.Json
Imports welteTix.Models.Credentials


Public Class JalsaLorUpdate
    ''' <summary>
    ''' Index 0 is the client number, index 1 the file number (trimmed at every use) and index 2 a
    ''' folder path prefix.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Its userName is sent as emailID in every request, so it must be assigned before Load.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' Sent as parentOrderId in the disclaimer request and as orderId in the other requests.
    ''' </summary>
    Public orderId As String = String.Empty
    Public parentOrderId As String = String.Empty
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' When True, a grid row whose cell 3 already holds a document ID is reused on submit instead
    ''' of uploaded again.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Bound to the grid; replaced each time files are picked in OpenFileDialog1.
    ''' </summary>
    Private _docs As List(Of AttachDocuments) = New List(Of AttachDocuments)
    Public ClientID As Integer
    Public ccMasterID As Long

    Private Sub JalsaLorUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Refresh comes before the wait cursor so the titled form paints before the slow API
        ' calls.
        Me.Text = "Services Gateway - Title Search Updates (JALROVIO) - " + args(1).Trim()

        Me.Refresh()
        uxDisclosure.Text = String.Empty

        Using New WaitCursor()
            RefreshOrderStatus()

            _docs = HelperFunctions.GetSavedDocuments(ClientID, ccMasterID,
                                                      args(2), args(1).Trim(),
                                                      docsInCloud, uxAttachDocumentsGridView)
        End Using
    End Sub

    ''' <summary>
    ''' Makes two API calls in order: the disclaimer, then the update types. A failed disclaimer
    ''' call only shows a message, leaves the submit button as it was, and the update types are
    ''' still loaded.
    ''' </summary>
    Private Sub RefreshOrderStatus()
        uxAcceptDisclaimer.Visible = False

        'Call API to get Disclaimer
        Dim Req As JALROVIORefreshSearchRequest = New JALROVIORefreshSearchRequest()
        Req.fileNo = args(1).Trim()
        Req.emailID = creds.userName
        Req.clientNo = args(0)
        Req.parentOrderId = orderId


        Dim responseJson = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/JALROVIOUpdateRequestDisclaimer", JsonConvert.SerializeObject((Req)))
        Dim disclaimerResponse = JsonConvert.DeserializeObject(Of JALROVIODisclaimerResponse)(responseJson)
        If disclaimerResponse.success Then
            'Show Disclaimer
            uxDisclosure.Text = "<html><span style=""color:#040203;font-size:10pt;"">" & disclaimerResponse.disclaimer & "</span></html>"
            ' A zero height limit lets the label grow downward while its width stays 20 pixels
            ' inside the panel, so long text wraps.
            uxDisclosure.MaximumSize = New Size(RadScrollablePanel1.Width - 20, 0)

            If disclaimerResponse.disclaimerCheckbox = True Then
                uxAcceptDisclaimer.Visible = True
                ' Doubling "&" makes it show literally instead of marking a mnemonic, e.g. "Terms
                ' & Terms" becomes "Terms && Terms".
                uxAcceptDisclaimer.Text = disclaimerResponse.disclaimercheckboxText.Replace("&", "&&")
                'Disable Submit Button
                uxSubmitButton.Enabled = False
            Else
                ' Without a checkbox nothing else would enable Submit, so it is turned on here.
                uxSubmitButton.Enabled = True
            End If
        Else
            MsgBox(disclaimerResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If
        Dim typereq As New JALROVIOBusTransRequest
        typereq.clientID = ClientID
        typereq.ccmasterid = ccMasterID
        typereq.emailID = creds.userName
        typereq.orderID = orderId

        ' The types are bound by Description and ID, but submit sends uxUpdateType.Text, which is
        ' the description.
        Dim updatetype = JsonConvert.DeserializeObject(Of UpdateTypes)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/GetJALROVIOUpdateTypes", JsonConvert.SerializeObject(typereq)))
        If updatetype.success Then
            uxUpdateType.DisplayMember = "Description"
            uxUpdateType.ValueMember = "ID"
            uxUpdateType.DataSource = updatetype.types
            ' The notification address is prefilled and stays editable; its final text is what
            ' submit sends.
            txtnotification.Text = updatetype.emailNotification
        Else
            MsgBox("Error getting update Types: " & updatetype.ErrorMessage, MsgBoxStyle.Critical, "Update Types")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Validates the input, uploads the checked documents, then posts the update. The form closes
    ''' only when no error message was built.
    ''' </summary>
    Private Sub uxSubmitButton_Click(sender As Object, e As EventArgs) Handles uxSubmitButton.Click
        'Validate user input
        If String.IsNullOrEmpty(uxUpdateType.Text) Then
            MsgBox("Please select a update type ", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Using New WaitCursor()
            Try
                Dim optDocumentIDs As New List(Of Long)
                For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    'If the row in the grid is actually selected for upload
                    'the user may have picked multiple files but deselected some
                    If row.Cells(0).Value <> 0 Then
                        Dim fName As String = row.Cells(1).Value.ToString.ToLower
                        'Check if file is a PDF or RTF document
                        If Not (fName.EndsWith(".pdf") OrElse fName.EndsWith("rtf")) Then
                            MsgBox("Please select PDF or RTF files.", MsgBoxStyle.Critical, Me.Text)
                            Exit Sub
                        End If
                        'Check that docID was not already found in the cloud
                        Dim docID As Long = 0L
                        ' For a cloud-backed list, cell 3 equal to 0 means the document is not
                        ' stored yet; otherwise its existing ID is reused.
                        If (docsInCloud) Then
                            If (row.Cells(3).Value = 0) Then
                                docID = UploadDocument(CType(row.Cells(2).Value, String))
                                ' An ID of 0 means the upload or the ID lookup failed, so nothing
                                ' is posted.
                                If docID = 0L Then Exit Sub
                                optDocumentIDs.Add(docID)
                                ' Storing the ID and unchecking the row keeps a retry from
                                ' uploading the same file again.
                                row.Cells(3).Value = docID
                                row.Cells(0).Value = 0
                            Else
                                docID = CType(row.Cells(3).Value, Long)
                                optDocumentIDs.Add(docID)
                                row.Cells(0).Value = 0
                            End If
                        Else
                            docID = UploadDocument(CType(row.Cells(2).Value, String))
                            If docID = 0L Then Exit Sub
                            optDocumentIDs.Add(docID)
                            row.Cells(3).Value = docID
                            row.Cells(0).Value = 0
                        End If

                    End If
                Next

                Dim Req As JALROVIORequestSearchRequest = New JALROVIORequestSearchRequest()
                With Req
                    .fileNo = args(1).Trim()
                    .Notes = uxInstructionsTextBox.Text
                    .emailID = creds.userName
                    .clientNo = args(0)
                    .orderId = orderId
                    ' Unchecked or hidden both give False.
                    .disclaimerAccepted = If(uxAcceptDisclaimer.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
                    .updateType = uxUpdateType.Text
                    .optionalDocumentStorageID = optDocumentIDs
                    .notificationEmail = txtnotification.Text
                End With


                Dim res As JALROVIORequestSearchResponse = JsonConvert.DeserializeObject(Of JALROVIORequestSearchResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/JALROVIOUpdateTitleRequest", JsonConvert.SerializeObject((Req))))
                Dim errMsg As String = String.Empty

                ' The message combines each status description and the API error text, one per
                ' line.
                If (res.success = False) Then
                    errMsg = "Could not update title search" & vbCrLf
                    If Not IsNothing(res.status) Then

                        For Each statusUpd As STATUS In res.status
                            errMsg &= statusUpd.StatusDescription & vbCrLf
                        Next

                    End If
                    If Not IsNothing(res.ErrorMessage) Then
                        errMsg &= res.ErrorMessage & vbCrLf
                    End If
                ElseIf uxUpdateType.Text.ToLower = "datedown" Then
                    'Create a required item for the order
                    Dim critDal As CritItemsDAL = New CritItemsDAL(args(2), dbEngine)
                    Dim crit As ccLink.CRITITEM = critDal.Initialize_Field_Values()
                    crit.TYPE = "BringDown - JalsaLor"
                    crit.NAMEADDRX = "JALROVIO"
                    crit.ORDERDATE = Now.Date
                    ' ORDERDATE uses the local machine date, while the due date is East Coast time
                    ' plus two days, e.g. 9 pm Monday East Coast gives Wednesday 9 pm.
                    crit.CRITDATE = GlobalVariables.EastCoastLocalTime().AddDays(2)
                    crit.NOTES = uxInstructionsTextBox.Text.Trim()
                    ' Built as master ID, dash, client ID, e.g. 1234 and 56 give "1234-56".
                    crit.OrderID = ccMasterID.ToString & "-" & ClientID
                    Dim addRes As Integer = critDal.AddRecord(crit, args(1).Trim())
                    ' A nonzero result is shown as an error code. errMsg stays empty, so the form
                    ' still reports success and closes.
                    If (addRes <> 0) Then
                        MessageBox.Show("Error: " & addRes.ToString & " adding record to required items.")
                    End If
                End If

                If (errMsg <> String.Empty) Then
                    MessageBox.Show(errMsg)
                Else
                    MessageBox.Show("Title order Updated")
                    Me.Close()
                End If

            Catch ex As Exception
                ' Any exception, including a failed deserialize or a null response, ends here and
                ' the form stays open.
                MessageBox.Show("Error updating title order" & vbCrLf & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        Me.Close()
    End Sub

    Private Sub uxClearButton_Click(sender As Object, e As EventArgs) Handles uxClearButton.Click
        uxInstructionsTextBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The parameter named args hides the args field inside this handler. Submit is enabled only
    ''' while the box is checked.
    ''' </summary>
    Private Sub uxAcceptDisclaimer_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxAcceptDisclaimer.ToggleStateChanged
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxSubmitButton.Enabled = True
        Else
            uxSubmitButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows RadForm1 modally to upload the file, then looks up the stored document's ID by file
    ''' name alone under this client and file number. Returns 0 when an exception occurs.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim docID As Long = 0L
        Try
            Using frm As New RadForm1()
                frm.creds = creds
                frm.uploadDocumentFullName = docName
                frm.ccMasterId = ccMasterID
                frm.clientId = ClientID
                frm.ShowDialog()
            End Using

            docID = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docID
    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The browser starts in the file's archive folder under args(2), with the file number made
        ' into a valid folder name.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim()))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource first makes the grid rebind even when the same list object comes
        ' back.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            ' Makes the first row current so the grid shows a selection after binding.
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting

        ' Only the DocName column gets an icon. Icons are cached in ImageList1 by extension, so
        ' each extension is looked up once.
        If e.Column.Name = "DocName" Then
            Dim extension As String = IO.Path.GetExtension(e.CellElement.Text)
            ' Adds a leading dot when one is missing, so a file with no extension is keyed as ".".
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, (IconClass.GetSmallIconFromExtension(extension).ToBitmap))
            End If
            e.CellElement.Image = ImageList1.Images(extension)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Cell elements are reused across columns, so other columns clear any locally set icon
            ' and layout.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
End Class
