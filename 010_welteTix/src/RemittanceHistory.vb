' Shows a client's remittance history for a date range in a Telerik grid, lets the user attach
' policy documents per file and submit them, and builds a transmittal sheet by mail merge. Listing
' and submission each run on their own BackgroundWorker: DoWork calls the web API and returns the
' deserialized response, and RunWorkerCompleted updates controls on the UI thread. The load
' handler must run first, because it fills clientID, creds and docsInCloud from args, which later
' handlers read. Policy document choices live in policyDocs, keyed by file number; the command
' cell fills it, and the submit button reads it to build files for the submit worker.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports TXTextControl

Public Class RemittanceHistory
    ''' <summary>
    ''' Index 0 is the client number used for the client ID and cloud-docs lookups; index 2 is used
    ''' both to fetch credentials and as the base of the archive save path.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Both dates are preset by the caller; the load handler only uses them when both differ from
    ''' Nothing, which for Date means MinValue.
    ''' </summary>
    Public FromDate As Date
    Public ToDate As Date
    ''' <summary>
    ''' When set, the listing keeps the selected flag only on the history row with this order
    ''' number.
    ''' </summary>
    Public orderNumber As String
    Public partner As String
    Dim creds As Models.Credentials.LinkCredentials = Nothing
    Dim docsInCloud As Boolean
    Dim clientID As Integer


    ''' <summary>
    ''' Neither worker may run twice at once: the list button checks IsBusy, and the submit button
    ''' is disabled until completion. The closing handler also refuses to close while either is
    ''' busy.
    ''' </summary>
    Private WithEvents _remitHistoryThread As New BackgroundWorker
    Private WithEvents _policyDocsThread As New BackgroundWorker
    Dim selectedDocs As Tuple(Of String, List(Of Long))
    Dim docTypes As List(Of String)
    ''' <summary>
    ''' Per file number, the documents picked in the AddDocuments dialog; each file number should
    ''' appear only once, since the dialog handler removes the old entry before adding a new one.
    ''' </summary>
    Dim policyDocs As List(Of Tuple(Of String, List(Of AttachDocuments)))
    ''' <summary>
    ''' Built by the submit button just before the policy-docs worker starts, and read by that
    ''' worker's DoWork.
    ''' </summary>
    Dim files As List(Of policydocFile)

    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        ' A reversed range is ignored silently.
        If uxFromDate.Value <= uxToDate.Value AndAlso Not _remitHistoryThread.IsBusy Then
            uxWaitingBar.StartWaiting()
            uxWaitingBar.Visible = True
            _remitHistoryThread.RunWorkerAsync()
        End If
    End Sub

    Private Sub _remitHistoryThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _remitHistoryThread.DoWork
        Try
            ' The worker runs off the UI thread, so the picker values are read through Invoke.
            ' Only the date part is sent; a time of day on either picker is dropped.
            Dim postData = New With {clientID, .FromDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxFromDate.Value))).Date, .ToDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxToDate.Value))).Date, .Partner = partner}
            Dim remitHistoryResponse As RemitHistoryResponse = JsonConvert.DeserializeObject(Of RemitHistoryResponse) _
                (APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\GetRemittanceHistory", JsonConvert.SerializeObject(postData)))

            e.Result = remitHistoryResponse
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub _remitHistoryThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _remitHistoryThread.RunWorkerCompleted
        ' AndAlso order matters: reading e.Result when e.Error is set throws, so the error check
        ' must come first. The same holds in the message on the failure path.
        If e.Error Is Nothing AndAlso e.Result.success = True Then
            rgvOrders.TableElement.BeginUpdate()
            Dim lstRemitHistory As List(Of RemittanceHistoryResponse) = e.Result.history
            Dim lstRemitDocs As New List(Of Tuple(Of String, String))
            ' For example, a row with fileNo "F1" and PolicyDocs "a.pdf;b.pdf" adds two tuples,
            ' (F1, a.pdf) and (F1, b.pdf), which become the child rows under F1.
            For Each rh As RemittanceHistoryResponse In lstRemitHistory
                If rh.PolicyDocs IsNot Nothing AndAlso Not String.IsNullOrEmpty(rh.PolicyDocs) Then
                    Dim lstPolicyDocs As List(Of String) = rh.PolicyDocs.Split(";"c).ToList()
                    For Each policyDoc As String In lstPolicyDocs
                        lstRemitDocs.Add(New Tuple(Of String, String)(rh.fileNo, policyDoc))
                    Next
                End If
                If Not String.IsNullOrEmpty(orderNumber) Then
                    ' This only clears flags on the other rows; it never sets selected on a row
                    ' that the response left unselected.
                    If rh.orderNumber = orderNumber AndAlso rh.selected Then
                        rh.selected = True
                    Else
                        rh.selected = False
                    End If
                End If
            Next
            ' Newest first; sorting happens after the loop, so the child-row list keeps response
            ' order.
            lstRemitHistory = lstRemitHistory.OrderByDescending(Function(i) i.CreatedDateTime).ToList()
            rgvOrders.DataSource = lstRemitHistory

            ' Cleared before adding so that repeated listings do not stack extra child templates or relations.
            rgvOrders.Relations.Clear()
            rgvOrders.MasterTemplate.Templates.Clear()

            ' Child template binds to the tuples: Item2 is the shown document name and Item1 is
            ' the hidden file number used as the relation key.
            Dim gvTemplate As New GridViewTemplate()
            gvTemplate.AllowAddNewRow = False
            gvTemplate.EnableGrouping = False
            gvTemplate.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
            Dim dataColumn As GridViewTextBoxColumn = New GridViewTextBoxColumn()
            dataColumn.FieldName = "Item2"
            dataColumn.HeaderText = "Document Name"
            gvTemplate.Columns.Add(dataColumn)

            Dim dcFileno As GridViewDecimalColumn = New GridViewDecimalColumn
            dcFileno.FieldName = "Item1"
            dcFileno.IsVisible = False
            gvTemplate.Columns.Add(dcFileno)

            gvTemplate.AutoGenerateColumns = False
            gvTemplate.DataSource = lstRemitDocs
            rgvOrders.MasterTemplate.Templates.Add(gvTemplate)

            ' Links each master row's fileNo to child rows whose Item1 matches, so expanding a
            ' file lists its policy documents.
            Dim rlCoverageRelation As GridViewRelation = New GridViewRelation(rgvOrders.MasterTemplate)
            rlCoverageRelation.ChildTemplate = gvTemplate
            rlCoverageRelation.RelationName = "FileToPolicyDocs"
            rlCoverageRelation.ParentColumnNames.Add("fileNo")
            rlCoverageRelation.ChildColumnNames.Add("Item1")
            rgvOrders.Relations.Add(rlCoverageRelation)

            ' Makes the first row current so a row is active after each reload; skipped on empty
            ' results, where ChildRows(0) would not exist.
            If e.Result.history.Count > 0 Then
                rgvOrders.ChildRows(0).IsCurrent = True
            End If
            rgvOrders.TableElement.EndUpdate()
            ' Column 7 is also the index that the cell-formatting handler colors, so reordering
            ' columns affects both.
            rgvOrders.Columns(7).HeaderText = "Policy" + vbNewLine + "Docs Count"
            HelperFunctions.ResizeGridColumns(rgvOrders)
            btnPolicyDocs.Visible = True
            ' For this partner value, submitting policy documents is not offered, matching the
            ' load handler.
            If partner = "WestCor" Then
                btnPolicyDocs.Visible = False
            End If
        Else
            RadMessageBox.Show("Error loading Remittance history" & vbNewLine & If(e.Error IsNot Nothing, e.Error.Message, e.Result.ErrorMessage))
        End If
        uxWaitingBar.StopWaiting()
        uxWaitingBar.Visible = False
    End Sub

    Private Sub _policyDocsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _policyDocsThread.DoWork
        Try
            ' The anonymous type serializes with a property named files, taken from the field
            ' filled by the submit button.
            Dim params = New With {files, .ClientID = clientID, .emailID = creds.userName}
            Dim submitResponse As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\SubmitPolicyDocuments", JsonConvert.SerializeObject(params)))
            Dim msg As String = ""
            If submitResponse.success Then
                msg = "Policy documents submitted successfully"
            Else
                msg = "Error submitting Policy documents " & Environment.NewLine & submitResponse.ErrorMessage
            End If
            ' ErrorMessage is overwritten with the display text in both outcomes; the completion
            ' handler shows it as-is.
            submitResponse.ErrorMessage = msg

            e.Result = submitResponse
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub _policyDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _policyDocsThread.RunWorkerCompleted
        If e.Error Is Nothing AndAlso e.Result.Success Then
            ' Re-lists after a successful submit so the grid shows the new document counts and row
            ' colors.
            btnList_Click(btnList, New EventArgs)
            MsgBox(e.Result.ErrorMessage, MsgBoxStyle.Information, "Policy Documents")
        Else
            MsgBox(If(e.Error IsNot Nothing, e.Error.Message, e.Result.ErrorMessage), MsgBoxStyle.Critical, "Policy Documents")
        End If
        uxWaitingBar.StopWaiting()
        uxWaitingBar.Visible = False
        ' Re-enabled here whatever the outcome, undoing the disable done in the submit button.
        btnPolicyDocs.Enabled = True
    End Sub

    Private Sub RemittanceHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The client ID must be set before the first listing, since both workers and the document
        ' dialog send it.
        Using client As ccLink.TelteNexClient = New ccLink.TelteNexClient
            clientID = client.GetClientIDByClientNo(args(0))
        End Using

        docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

        creds = Classes.Credentials.GetLinkCredentials(args(2))
        Dim resp As Models.Credentials.UserValidationResponse = Classes.Credentials.UserValidate(creds)

        ' On failed validation the form closes before any listing starts.
        If resp.Result <> Models.Credentials.Result.Success Then
            MsgBox("Invalid Brariza Credentials")
            Me.Close()
            Return
        End If

        docTypes = New List(Of String)
        docTypes.Add("Policy")

        ' Otherwise the range defaults to month-to-date: on the 15th of a month it runs from the
        ' 1st to the 15th.
        If FromDate <> Nothing AndAlso ToDate <> Nothing Then
            uxFromDate.Value = FromDate
            uxToDate.Value = ToDate
            btnList_Click(btnList, New System.EventArgs)
        Else
            Dim dt As Date = Date.Now
            Me.uxFromDate.Value = New Date(dt.Year, dt.Month, 1)
            Me.uxToDate.Value = Date.Today
            btnList_Click(btnList, New System.EventArgs)
        End If
        ' This runs after btnList_Click has only started the worker, so these buttons are hidden
        ' before the completion handler runs; that handler hides btnPolicyDocs again for the same
        ' partner.
        If partner = "WestCor" Then
            rgvOrders.Columns("document").IsVisible = False
            btnPolicyDocs.Visible = False
            btnJalrovioPayment.Visible = False
        End If

    End Sub

    Private Sub rgvOrders_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgvOrders.CommandCellClick
        If e.Column.Name = "document" Then
            ' The bound item is a RemittanceHistoryResponse because only master rows have the
            ' "document" command column.
            Dim [rem] As RemittanceHistoryResponse = e.Row.DataBoundItem
            Dim docsForm As New AddDocuments
            docsForm.clientId = clientID
            docsForm.ccMasterId = [rem].ccMasterID
            docsForm.partner = "JALROVIO"

            docsForm.docsInCloud = docsInCloud
            docsForm.args = Me.args
            docsForm.orderNumber = [rem].orderNumber
            docsForm.fileno = [rem].fileNo
            docsForm.creds = Me.creds
            ' A previous choice for this file is passed into the dialog so it opens preselected;
            ' on first use the list is created instead and the dialog starts empty.
            If policyDocs IsNot Nothing Then
                docsForm.selectedDocs = policyDocs.Where(Function(i) i.Item1 = [rem].fileNo).Select(Function(i) i.Item2).FirstOrDefault
            Else
                policyDocs = New List(Of Tuple(Of String, List(Of AttachDocuments)))
            End If


            docsForm.ShowDialog()

            ' Replaces any earlier entry for the file, keeping one entry per file number; a closed
            ' dialog still stores whatever selectedDocs holds then.
            If policyDocs.Where(Function(i) i.Item1 = [rem].fileNo).Count > 0 Then
                policyDocs.Remove(policyDocs.Where(Function(i) i.Item1 = [rem].fileNo).FirstOrDefault)
            End If
            policyDocs.Add(New Tuple(Of String, List(Of AttachDocuments))([rem].fileNo, docsForm.selectedDocs))

            ' Clearing and re-setting the same list makes the grid rebind and rerun row formatting
            ' for the changed file.
            Dim dataItem As List(Of RemittanceHistoryResponse) = CType(rgvOrders.DataSource, List(Of RemittanceHistoryResponse))
            rgvOrders.DataSource = Nothing
            rgvOrders.DataSource = dataItem
        End If
    End Sub

    Private Sub btnPolicyDocs_Click(sender As Object, e As EventArgs) Handles btnPolicyDocs.Click
        btnPolicyDocs.Enabled = False
        files = New List(Of policydocFile)
        If policyDocs IsNot Nothing AndAlso policyDocs.Count > 0 Then
            For Each rowinfo As GridViewRowInfo In rgvOrders.Rows
                ' Cell 0 is the row's check box and cell 1 its file number; cell positions depend
                ' on grid column order.
                If rowinfo.Cells(0).Value = True Then
                    Dim fileNo As String = rowinfo.Cells(1).Value
                    Dim selected As List(Of AttachDocuments) = policyDocs.Where(Function(i) i.Item1 = fileNo).Select(Function(i) i.Item2).FirstOrDefault
                    Dim documentids As List(Of Long) = Nothing
                    If selected IsNot Nothing Then
                        documentids = selected.Select(Function(i) i.DocumentId).ToList
                    End If
                    files.Add(New policydocFile(fileNo, documentids))
                End If
            Next
            ' Checked files with no chosen documents are dropped. For example, with three checked
            ' rows of which only one has documents, just that one is submitted; if none remain,
            ' the user is told and nothing is sent.
            files = files.Where(Function(i) i.documentids IsNot Nothing AndAlso i.documentids.Count > 0).ToList()
            If files.Count > 0 Then
                uxWaitingBar.StartWaiting()
                uxWaitingBar.Visible = True
                _policyDocsThread.RunWorkerAsync()
            Else
                MsgBox("Please select Policy Documents for each of the file to submit")
                btnPolicyDocs.Enabled = True
            End If
        Else
            MsgBox("Please select Policy Documents for each of the file to submit")
            btnPolicyDocs.Enabled = True
        End If
    End Sub

    Private Sub rgvOrders_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles rgvOrders.ToolTipTextNeeded
        ' Only the grid's button elements get the tooltip; other cells keep their default.
        If TypeOf sender Is RadButtonElement Then
            Dim btnArg As RadButtonElement = CType(sender, RadButtonElement)
            If btnArg IsNot Nothing Then
                e.ToolTipText = "View/Select Policy documents"
            End If
        End If
    End Sub

    Private Sub MasterTemplate_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles rgvOrders.CellFormatting
        If e.ColumnIndex = 7 Then
            Dim [rem] As RemittanceHistoryResponse = e.Row.DataBoundItem
            ' A file with no policy documents shows its count in red. The cast assumes column 7
            ' events come from master rows.
            If [rem].PolicyDocsCount = 0 Then
                e.CellElement.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub rgvOrders_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles rgvOrders.ViewCellFormatting
        ' Expanders are shown only on data rows that have child rows, so files with no policy
        ' documents show no expand arrow.
        If TypeOf e.CellElement.RowElement IsNot GridDataRowElement Then Return
        If TypeOf e.CellElement Is GridGroupExpanderCellElement Then
            Dim cellElement As GridGroupExpanderCellElement = CType(e.CellElement, GridGroupExpanderCellElement)

            If cellElement Is Nothing Then Return

            If isExpandable(cellElement.RowInfo) Then
                cellElement.Expander.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                cellElement.Expander.Visibility = Telerik.WinControls.ElementVisibility.Hidden
            End If
        End If
    End Sub

    Private Sub btnControlSheet_Click(sender As Object, e As EventArgs) Handles btnControlSheet.Click
        ' The submit button is disabled during this synchronous work and re-enabled at the end
        ' unless a submit is still running.
        btnPolicyDocs.Enabled = False
        Dim remittanceRequest As New RemittanceRequest
        remittanceRequest.ClientID = clientID
        remittanceRequest.remittanceFiles = New List(Of RemittanceFile)
        remittanceRequest.emailID = creds.userName
        remittanceRequest.Partner = partner
        For Each rowinfo As GridViewRowInfo In rgvOrders.Rows
            If rowinfo.Cells(0).Value = True Then
                Dim rf As New RemittanceFile
                ' Cell 9 holds the master ID and cell 1 the file number, so these indices follow
                ' the master column layout.
                rf.ccMasterID = rowinfo.Cells(9).Value
                rf.FileNo = rowinfo.Cells(1).Value
                remittanceRequest.remittanceFiles.Add(rf)
            End If
        Next

        If remittanceRequest.remittanceFiles.Count > 0 Then
            Dim resp As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\GetTransmittalSheetData", Newtonsoft.Json.JsonConvert.SerializeObject(remittanceRequest))
            If resp IsNot Nothing Then


                ' Form fields in the template are read as Word-style form fields, and subtext
                ' parts are loaded so the mail merge can fill them.
                Dim ld As LoadSettings = New LoadSettings()
                ld.ApplicationFieldFormat = ApplicationFieldFormat.MSWordTXFormFields
                ld.LoadSubTextParts = True

                Dim TransmittalFileName As String = String.Empty
                ' The template file is chosen by partner; each partner value has its own layout.
                If partner = "JALROVIO" Then
                    TransmittalFileName = "Payment Transmittal Sheet.docx"
                ElseIf partner = "WestCor" Then
                    TransmittalFileName = "WC_TransmittalSheet.docx"

                End If

                Dim docBytes() As Byte = APIFunctions.GetDocumentTemplate(TransmittalFileName)

                TextControl1.Load(docBytes, BinaryStreamType.InternalUnicodeFormat, ld)
                ' The JSON reply becomes XML and then a DataSet, so MergeBlocks can fill repeating
                ' blocks from its tables before Merge fills the top-level fields from the "orders"
                ' table.
                Dim responseXmlDoc As System.Xml.XmlDocument = Newtonsoft.Json.JsonConvert.DeserializeXmlNode(resp)
                Dim xmlReader As System.Xml.XmlNodeReader = New System.Xml.XmlNodeReader(responseXmlDoc)
                Dim mailMergeDataSet As DataSet = New DataSet()
                mailMergeDataSet.ReadXml(xmlReader, System.Data.XmlReadMode.Auto)
                Dim oMailMerge As TXTextControl.DocumentServer.MailMerge = New TXTextControl.DocumentServer.MailMerge
                'Linking the txTextControl with the MailMerge object...
                oMailMerge.TextComponent = TextControl1
                oMailMerge.MergeBlocks(mailMergeDataSet)
                'Execute the Mail Merge...
                oMailMerge.Merge(mailMergeDataSet.Tables("orders"))
                Dim byteArray As Byte() = Nothing
                Dim ss As TXTextControl.SaveSettings = New TXTextControl.SaveSettings
                ' The merged document is saved to bytes in WordprocessingML and handed to the
                ' viewer, which is set to save as PDF.
                TextControl1.Save(byteArray, BinaryStreamType.WordprocessingML, ss)

                Dim viewer As DocViewer = New DocViewer
                viewer.byteArray = byteArray
                viewer.saveAs = "pdf"
                viewer.documentName = ("Payment Transmittal Sheet" & DateTime.Now.ToString("MM-dd-yyyy")) + ".doc"

                ' One selected file saves into that file's own archive folder under args(2);
                ' several files save to the archive root. For one specific client ID, a PDF copy
                ' is also written straight to the file's folder.
                If remittanceRequest.remittanceFiles.Count = 1 Then
                    viewer.savePath = Me.args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(remittanceRequest.remittanceFiles(0).FileNo)
                    If clientID = 16 Then
                        TextControl1.Save(viewer.savePath & "\" & viewer.documentName.Replace(".doc", ".pdf"), StreamType.AdobePDF, ss)
                    End If
                Else
                    viewer.savePath = Me.args(2) & "ARCHIVE DOCUMENTS"
                End If

                viewer.ShowDialog()
            End If
        Else
            MsgBox("Please select files to create Transmittal sheet.", MsgBoxStyle.Exclamation, "Transmittal Sheet")
        End If
        btnPolicyDocs.Enabled = Not _policyDocsThread.IsBusy
    End Sub

    Private Sub rgvOrders_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles rgvOrders.RowFormatting
        ' Applies only to rows outside the first child template, so master rows are colored and
        ' policy-document child rows are left alone.
        If Not e.RowElement.ViewTemplate.Equals(rgvOrders.Templates(0)) Then
            Dim [rem] As RemittanceHistoryResponse = e.RowElement.RowInfo.DataBoundItem

            ' Files with policy documents are filled pale green; the others have the local style
            ' reset, because row elements are reused while scrolling and would otherwise keep an
            ' old fill.
            If [rem].PolicyDocs IsNot Nothing AndAlso Not String.IsNullOrEmpty([rem].PolicyDocs) Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.PaleGreen
            Else
                e.RowElement.ResetValue(Telerik.WinControls.VisualElement.BackColorProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.GradientStyleProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.RowElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.DrawFillProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If
        End If
    End Sub

    Private Function isExpandable(ByVal rowinfo As GridViewRowInfo) As Boolean
        If rowinfo.ChildRows IsNot Nothing Then
            If rowinfo.ChildRows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Pressing T in either date picker sets it to today.
    ''' </summary>
    Private Sub uxFromDate_KeyUp(sender As Object, e As KeyEventArgs) Handles uxToDate.KeyUp, uxFromDate.KeyUp
        If e.KeyCode = Keys.T Then
            CType(sender, RadDateTimePicker).Value = Date.Today
        End If
    End Sub

    Private Sub Remittancehistory_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Closing is refused while a worker runs, since its completion handler would touch
        ' controls of a closed form.
        If _remitHistoryThread.IsBusy OrElse _policyDocsThread.IsBusy Then e.Cancel = True
    End Sub


    Private Sub btnJalrovioPayment_Click(sender As Object, e As EventArgs) Handles btnJalrovioPayment.Click
        Dim url As String = "https://agency.myrennomex.com/MyRemittancesGUI/MyRemittance.aspx"
        Dim info As New ProcessStartInfo(url)
        info.UseShellExecute = True
        info.Verb = "open"
        ' The link is opened with the shell's default handler; if that throws, it is retried with
        ' a specific browser executable.
        Try
            Process.Start(info)
        Catch ex As Exception
            System.Diagnostics.Process.Start("iExplore.exe", "https://agency.myrennomex.com/MyRemittancesGUI/MyRemittance.aspx")
        End Try
    End Sub
End Class
