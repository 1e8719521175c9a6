' Backs the documents and property parts of the partner order form. A grid of partner order
' documents uses its command buttons to view documents, cancel an order, send an order update or
' refresh status. A second grid lists attachments picked in a file dialog or loaded in the
' background. Viewing and uploading both open a modal RadForm1 configured with credentials and
' ids, and files land under args(2) & "ARCHIVE DOCUMENTS\" plus the sanitized args(1). Property
' fields are filled from PropertyDAL, then a parcel worker fills the long legal text. The parcel
' step needs propId from the property step, so the property step must finish first.
Imports System.ComponentModel
Imports welteTix.ccLink
Imports IxmeFen
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports TXTextControl

Partial Public Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Enables View only when the row has a document name, and Cancel only when the status is not
    ''' either spelling of canceled. Cells are checked by column name, so renaming a grid column
    ''' silently disables this.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        If e.CellElement.ColumnInfo.Name = "View" Then
            If e.Row.Cells("Documentname").Value = String.Empty Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "Cancel" Then
            If e.Row.Cells("OrderStatus").Value = "Canceled" OrElse e.Row.Cells("OrderStatus").Value = "Cancelled" Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        End If
        ' The exact-type test skips subclasses of GridCommandCellElement. For image buttons, the
        ' fill and border are collapsed so only the icon shows. This assumes the first child of
        ' the cell is a RadButtonElement.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim commandCell = CType(e.CellElement, GridCommandCellElement)
            If commandCell IsNot Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked column's name; a column not listed here does nothing.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick

        Select Case e.Column.Name
            Case "View"
                ' The Title section opens a separate JalsaLorDocuments dialog for the row's
                ' OrderId. Every other section downloads the document straight into the archive
                ' folder and opens it.
                Select Case section
                    Case "Title"
                        'get the jalsalor documents from the landtitle database and download it from there
                        Using documentsForm = New JalsaLorDocuments
                            documentsForm.args = args
                            documentsForm.partnerName = partner
                            documentsForm.isXChangeClient = False
                            documentsForm.creds = Me.creds
                            documentsForm.orderId = e.Row.Cells("OrderId").Value
                            documentsForm.clientId = clientId
                            documentsForm.ccMasterId = ccMasterId
                            documentsForm.dbEngine = dbEngine
                            documentsForm.ShowDialog()
                        End Using
                    Case Else
                        Try
                            Dim _file = String.Empty

                            ' Depends on column order: the document name must sit one column right
                            ' of View and its id two columns right. args(6) and args(7) are
                            ' overwritten on every click. A non-numeric id makes CLng throw, which
                            ' the Catch below reports in a message box.
                            args(6) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value
                            args(7) = CLng(uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex + 2).Value)
                            ' Downloads into the archive folder and then opens that folder plus
                            ' the document name. For example, with args(2) "C:\Data\" and args(1)
                            ' " 123 ", and if ValidFileName leaves "123" as is, the file is
                            ' "C:\Data\ARCHIVE DOCUMENTS\123\" & args(6). If the file is not there
                            ' afterwards, nothing opens and no message is shown.
                            DownloadDocumentFromCloud(args(0), args(1).Trim, args(7), args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\")
                            _file = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\" & args(6)
                            If IO.File.Exists(_file) Then
                                ' Process.Start with a file path opens it in the application the
                                ' shell associates with its extension.
                                System.Diagnostics.Process.Start(_file)
                            End If

                            'downloaded document 
                            Dim lienSearch = CType(uxLienSearchDocumentsGridView.Rows(e.RowIndex).DataBoundItem, tblLienSearch)
                            ' If the bound lien search row also has an invoice document, its name
                            ' and id come from TelteNexClient. That file is then downloaded and
                            ' opened the same way, so one click can open two files.
                            If lienSearch.InvoiceDocumentID IsNot Nothing Then
                                Dim document As tblDocument = Nothing
                                Using client = New TelteNexClient
                                    document = client.GetDocumentByDocID(lienSearch.InvoiceDocumentID, clientId)
                                End Using
                                If document IsNot Nothing Then
                                    args(6) = document.DocumentName
                                    args(7) = document.DocumentID
                                    DownloadDocumentFromCloud(args(0), args(1).Trim, lienSearch.InvoiceDocumentID, args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\")
                                    _file = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\" & args(6)
                                    If IO.File.Exists(_file) Then
                                        System.Diagnostics.Process.Start(_file)
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                End Select

            ' In the RejectForm dialog, cancel = False means the user confirmed; a blank reason is
            ' sent as "N/A". The received date in CritItemsDAL is stamped with Now whether or not
            ' the user confirmed.
            Case "Cancel"
                Using cancelForm = New RejectForm
                    cancelForm.isCancelOrder = True
                    cancelForm.ShowDialog()
                    If cancelForm.cancel = False Then
                        Dim rejectReason = cancelForm.reason.Trim
                        If rejectReason = String.Empty Then rejectReason = "N/A"
                        APIFunctions.CancelOrder(partner, section, creds.userName, args(1).Trim, ccMasterId, clientId, e.Row.Cells("OrderId").Value, rejectReason)
                    End If
                    Dim itemsDal As CritItemsDAL = New CritItemsDAL(args(2), dbEngine)
                    itemsDal.UpdateRecordReceivedDate(e.Row.Cells("OrderId").Value, Now, args(1).Trim)
                End Using

                ' Reloads the documents of the current section only if its worker is idle.
                ' Sections other than lien and survey are not reloaded.
                Select Case section.ToLower
                    Case "lien"
                        If Not _lienSearchDocuments.IsBusy Then
                            _lienSearchDocuments.RunWorkerAsync()
                        End If
                    Case "survey"
                        If Not _surveyDocuments.IsBusy Then
                            _surveyDocuments.RunWorkerAsync()
                        End If
                End Select

            ' A nonzero cell 0 marks an attachment row to include. When docsInCloud is set, rows
            ' with DocumentId 0 are uploaded and rows that already have an id reuse it; otherwise
            ' every marked row is uploaded again. A failed upload (id 0) is skipped with its mark
            ' left set, so the next Update retries it. Successful rows are unmarked so they are
            ' not sent again.
            Case "Update"
                Dim attachments As New List(Of Long)
                For Each r As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    'check if its already uploaded to the brariZa endpoint 
                    If r.Cells(0).Value <> 0 Then
                        Dim docId As Long = 0
                        If docsInCloud Then
                            'check if its a new and yet to be uploaded doc
                            If r.Cells("DocumentId").Value = 0 Then
                                'upload it
                                docId = UploadDocument(r.Cells("Path").Value)
                                If docId = 0 Then Continue For
                                attachments.Add(docId)
                                r.Cells("DocumentId").Value = docId
                                r.Cells(0).Value = 0
                            Else
                                docId = r.Cells("DocumentId").Value
                                attachments.Add(docId)
                                r.Cells(0).Value = 0
                            End If
                        Else
                            'directly upload the doc
                            docId = UploadDocument(r.Cells("Path").Value)
                            If docId = 0 Then Continue For
                            attachments.Add(docId)
                            r.Cells("DocumentId").Value = docId
                            r.Cells(0).Value = 0
                        End If
                    End If

                Next

                'call update end point
                'have an object to hold the modifed properties
                Dim orderToUpdate = New With {.OrderId = e.Row.Cells("OrderID").Value, .emailAddress = creds.userName,
                                  .ClientID = clientId, .ccMasterID = ccMasterId,
                                  .DateNeeded = uxNeedByDatePicker.Value, .ClientFileNumber = args(1),
                                  .ElevationCertRequired = uxElevationCertificate.Checked,
                                  .FinanceType = uxMortgageTypeDropDown.SelectedItem.Text,
                                  .PropertyAddressLine1 = uxStreetTextBox.Text, .PropertyCity = uxCityTextBox.Text,
                                  .PropertyState = uxStateTextBox.Text, .PropertyZip = uxZipTextBox.Text,
                                  .PropertyCounty = uxCountyTextBox.Text, .DeliverToREquestor = creds.userName,
                                  .NotInFloodZone = uxNotFloodZone.Checked, .PropertyComments = uxNotesTextBox.Text,
                                  .Quoteonly = uxQuoteOnly.Checked, .documentIds = attachments
                                  }

                ' Json.NET serializes the anonymous object using the property names exactly as
                ' written, including documentIds, the ids gathered above. Those names form the
                ' request body of the UpdateOrder endpoint, and the reply is read into Response to
                ' show success or the error text.
                Dim resp = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Survey/TargetSurvey/UpdateOrder", JsonConvert.SerializeObject(orderToUpdate)))
                If resp.success Then
                    MsgBox("Update Successful", MsgBoxStyle.Information, "Update")
                Else
                    MsgBox("Error " & resp.ErrorMessage, MsgBoxStyle.Critical, "Update")
                End If

            ' The user name is escaped with Uri.EscapeDataString. The non-generic
            ' DeserializeObject returns an untyped Json.NET value, whose string form is shown as
            ' is. After the status call, whether it succeeded or failed, the survey document list
            ' is reloaded with the waiting bar shown.
            Case "Refresh"
                Try
                    Dim resp = JsonConvert.DeserializeObject(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Survey/TargetSurvey/GetOrderStatus?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&orderID=" & e.Row.Cells("OrderID").Value & "&CCMasterID=" & ccMasterId, ""))
                    MsgBox(Convert.ToString(resp), MsgBoxStyle.Information, Me.Text)
                Catch ex As Exception
                    MsgBox("Error refreshing order : " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
                If Not _surveyDocuments.IsBusy Then
                    'initiate backgroungworker to refresh the documents downaloaded
                    rwbRefresh.Visible = True
                    rwbRefresh.StartWaiting()
                    _surveyDocuments.RunWorkerAsync()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' The download itself is done by the modal RadForm1, given the document id and target folder.
    ''' Exceptions are shown and swallowed, so callers carry on and decide by checking whether the
    ''' file exists. Callers pass Long ids, which VB converts to the String parameter.
    ''' </summary>
    Private Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String)
        Try
            'show the form
            Using rf = New RadForm1
                rf.creds = creds
                rf.docId = docId
                rf.archivePath = archivePath
                rf.clientId = clientId
                rf.ccMasterId = ccMasterId
                rf.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'handle upload doc for attachments
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The browse dialog starts in the file's archive folder. The "Archive Documents" spelling
        ' here and "ARCHIVE DOCUMENTS" elsewhere resolve to the same folder on a case-insensitive
        ' Windows file system.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

        ' The current list is passed to DocumentsSelected and replaced by what it returns.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)

        'reattach the datasource
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub
    ''' <summary>
    ''' Returns 0 on any exception, which the Update loop treats as a failed upload. After the
    ''' upload dialog closes, the new id is looked up through the API by file name only, not by full
    ''' path.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        UploadDocument = 0
        Try
            'show the form
            Using rf = New RadForm1
                rf.creds = creds
                rf.uploadDocumentFullName = docName
                rf.clientId = clientId
                rf.ccMasterId = ccMasterId
                rf.ShowDialog()
            End Using
            UploadDocument = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Icons are cached in ImageList1 with the extension as key, so each extension is fetched once.
    ''' GetExtension already includes the dot, for example "scan.pdf" gives ".pdf". The dot is added
    ''' only when there is no extension, which gives the key ".".
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then

            Dim _ext As String = System.IO.Path.GetExtension(e.CellElement.Text)
            If _ext.IndexOf(".") = -1 Then
                _ext = "." & _ext
            End If
            If Not ImageList1.Images.ContainsKey(_ext) Then
                ImageList1.Images.Add(_ext, IconClass.GetSmallIconFromExtension(_ext).ToBitmap)
            End If
            CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(_ext)
            CType(e.CellElement, LightVisualElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
            CType(e.CellElement, LightVisualElement).TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Else
            ' Cell elements are reused while scrolling, so cells in other columns must clear the
            ' local icon settings or they would keep a DocName icon.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub
    Private Sub RadGroupBox5_Click(sender As Object, e As EventArgs) Handles RadGroupBox5.Click

    End Sub
    ''' <summary>
    ''' Only one partner name shows the quote-only disclaimer. For other partners the label's
    ''' visibility is left untouched.
    ''' </summary>
    Private Sub uxQuoteOnly_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxQuoteOnly.ToggleStateChanged
        If partner = "Long Surveying" Then
            'dynamically set the long surveying quota text
            If args.ToggleState = ToggleState.On Then
                uxLongSurveyDisclaimer.Text = "This request Is For a quote only. If you decide To accept the quote, you must re-submit the order without 'For Quote Only' selected"
                uxLongSurveyDisclaimer.Visible = True
            Else
                uxLongSurveyDisclaimer.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The need-by date is the closing date minus daysBeforeClosing. For example, a closing on the
    ''' 10th with daysBeforeClosing 3 gives the 7th, and a negative value would move it later.
    ''' </summary>
    Private Sub uxClosingDateDatePicker_ValueChanged(sender As Object, e As EventArgs) Handles uxClosingDateDatePicker.ValueChanged
        'compute the need by date and set it
        If uxClosingDateDatePicker.NullableValue.HasValue Then
            uxNeedByDatePicker.Value = uxClosingDateDatePicker.Value.AddDays(0 - daysBeforeClosing)
        End If
    End Sub
    ''' <summary>
    ''' Runs off the UI thread and only fills _docs. The grid is rebound in RunWorkerCompleted,
    ''' which runs back on the UI thread.
    ''' </summary>
    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub
    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub
    ''' <summary>
    ''' Sets propId before the parcel worker starts. Failures are reported from the worker thread,
    ''' and e.Result stays Nothing so the completed handler leaves the fields as they are.
    ''' </summary>
    Private Sub _propertyThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _propertyThread.DoWork
        Try
            Dim propertyData = New PropertyDAL(args(2), dbEngine)

            entProperty = propertyData.GetRecord(args(1).Trim, 1)
            If entProperty IsNot Nothing Then
                propId = entProperty.PROPIDENT
                e.Result = entProperty
            Else
                MsgBox("Error getting property")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString & ex.StackTrace.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' The parcel worker starts even when no property was found, in which case it filters by
    ''' whatever propId already holds. e.Result is Object, so the field reads below are late-bound.
    ''' </summary>
    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        'start the next thread (parcel)
        If Not _parcelThread.IsBusy Then
            _parcelThread.RunWorkerAsync()
        End If
        If e.Result IsNot Nothing Then
            uxStreetTextBox.Text = e.Result.PROPSTREET
            uxCityTextBox.Text = e.Result.PROPCITY
            uxStateTextBox.Text = e.Result.PROPSTATE
            uxZipTextBox.Text = e.Result.PROPZIP
            uxCountyTextBox.Text = e.Result.PROPCOUNTY
            uxSubcondoTextBox.Text = e.Result.SUBDCONDO
            uxParcelIdTextBox.Text = e.Result.PARCELID
            uxLegalTextBox.Text = e.Result.SHORTLEGAL
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the property worker, but synchronously on the calling thread. Unlike the
    ''' worker path, it starts the parcel worker only when a property record was found.
    ''' </summary>
    Private Sub LoadProperty()
        Try
            Dim propertyData = New PropertyDAL(args(2), dbEngine)

            entProperty = propertyData.GetRecord(args(1).Trim, 1)
            If entProperty IsNot Nothing Then
                propId = entProperty.PROPIDENT
                uxStreetTextBox.Text = entProperty.PROPSTREET
                uxCityTextBox.Text = entProperty.PROPCITY
                uxStateTextBox.Text = entProperty.PROPSTATE
                uxZipTextBox.Text = entProperty.PROPZIP
                uxCountyTextBox.Text = entProperty.PROPCOUNTY
                uxSubcondoTextBox.Text = entProperty.SUBDCONDO
                uxParcelIdTextBox.Text = entProperty.PARCELID
                uxLegalTextBox.Text = entProperty.SHORTLEGAL
                If Not _parcelThread.IsBusy Then
                    _parcelThread.RunWorkerAsync()
                End If
            Else
                MsgBox("Error getting property")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the file's parcels whose PROPID matches propId and whose TYPECODE is "LGL".
    ''' SingleOrDefault gives Nothing when none match and throws when more than one matches. Such an
    ''' exception reaches RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub _parcelThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _parcelThread.DoWork
        'get the lot and block

        Dim parcelData = New ParcelDAL(args(2), dbEngine)
        Dim query = From l In parcelData.GetParcels(args(1).Trim)
                Where l.PROPID = propId AndAlso l.TYPECODE = "LGL"
                Select l

        Dim parcel = query.SingleOrDefault
        e.Result = parcel

    End Sub
    ''' <summary>
    ''' Writes the long legal text only when the worker raised no error and found a parcel.
    ''' </summary>
    Private Sub _parcelThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _parcelThread.RunWorkerCompleted
        If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
            ' RTF text is loaded into a ServerTextControl to get plain text. Create must run
            ' before Load, and the Using block releases the control. Non-RTF text is copied as is.
            If HelperFunctions.IsRTFText(e.Result.TEXT) Then
                Using srv As New ServerTextControl
                    srv.Create()
                    srv.Clear()
                    srv.Load(e.Result.TEXT, StringStreamType.RichTextFormat)
                    uxLongLegalTextBox.Text = srv.Text
                End Using
            Else
                uxLongLegalTextBox.Text = e.Result.TEXT
            End If
        End If

    End Sub

End Class
