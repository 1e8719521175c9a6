' Builds a lien search order for one closing file in a WinForms dialog, fills a PDF order template
' from the file's data and emails it. On load the form starts a background fetch of documents
' already returned for this file by the partner. While that runs, it reads the file's master and
' subject property records into the text boxes. Submitting downloads the template, fills and
' flattens it, and records the order through the service client. It then looks up the recipient
' address and emails the PDF from the default branch. The grid lets the user open any listed
' document, and the form cannot close while the background fetch is still running.
Imports System.ComponentModel
Imports System.Web
Imports Spire.Pdf
Imports Spire.Pdf.Fields
Imports Spire.Pdf.Widget

Public Class LienSearchNTS
    ''' <summary>
    ''' Positional arguments shared with the DAL classes, download helpers and the estoppel form:
    ''' index 0 is the client number, 1 the file number (always trimmed before use), 2 the base
    ''' folder, 3 the contact name and 4 the contact email. ViewDocument overwrites indexes 6 and 7.
    ''' </summary>
    Public args() As String
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public logo As Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Not read here; only handed on to the estoppel form.
    ''' </summary>
    Public docsInCloud As Boolean = False

    ''' <summary>
    ''' Master record loaded in Load; Submit reads its values only through the text boxes filled
    ''' from it.
    ''' </summary>
    Private entCcMaster As ccLink.CCMASTER = Nothing

    ''' <summary>
    ''' The background worker that fills the document grid; the Closing handler checks IsBusy on it.
    ''' </summary>
    Private WithEvents _lienSearchDocuments As New BackgroundWorker

    ''' <summary>
    ''' Starts the worker before the database reads so the document fetch overlaps them; the waiting
    ''' bar is stopped in RunWorkerCompleted.
    ''' </summary>
    Private Sub LienSearchNTS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uxFilesWaitingBar.Visible = True
        uxFilesWaitingBar.StartWaiting()
        _lienSearchDocuments.RunWorkerAsync()

        ' args(2) is passed to the DAL as well as used as the archive root.
        Dim cmDal As New CcMasterDAL(args(2), dbEngine)
        entCcMaster = cmDal.GetRecord(args(1).Trim)

        uxNameTextBox.Text = entCcMaster.SETLAGENT
        uxContactTextBox.Text = args(3)
        uxEmailTextBox.Text = args(4)
        uxPhoneNumberTextBox.Text = entCcMaster.SETLPHONE

        uxFileNumberTextBox.Text = entCcMaster.FILENO
        ' The closing date is nullable; when it is empty the closing date box keeps its designer
        ' value.
        If Not entCcMaster.CLOSEDATE Is Nothing Then
            uxClosingDate.Text = entCcMaster.CLOSEDATE.Value.ToString("MM/dd/yyyy")
        End If
        uxBuyers.Text = entCcMaster.BNAMESJOIN
        uxSellers.Text = entCcMaster.SNAMESJOIN

        Dim prDal As New PropertyDAL(args(2), dbEngine)
        Dim entSubjectProperty As ccLink.PROPERTY = prDal.GetRecord(args(1).Trim, 1)
        uxPropertyStreet.Text = entSubjectProperty.PROPSTREET
        uxPropertyCity.Text = entSubjectProperty.PROPCITY
        uxPropertyState.Text = entSubjectProperty.PROPSTATE
        uxPropertyZip.Text = entSubjectProperty.PROPZIP
        uxCounty.Text = entSubjectProperty.PROPCOUNTY
        uxParcel.Text = entSubjectProperty.PARCELID
        uxLot.Text = entSubjectProperty.LOTNO
        uxBlock.Text = entSubjectProperty.BLOCKNO
        uxLegal.Text = entSubjectProperty.SHORTLEGAL

        ' The refinance box is only ever switched on here, when the flag is present and true; a
        ' false or missing flag leaves the designer state.
        If Not entCcMaster.REFINANCE Is Nothing Then
            If entCcMaster.REFINANCE Then
                uxRefinanceCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flow: find the template id, download it, fill and save the PDF, check branch settings, save
    ''' the order, fetch the recipient, then send the email. Each failed step shows a message and
    ''' stops; branch failures also close the form.
    ''' </summary>
    Private Sub uxSubmitLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxSubmitLienSearchButton.Click
        Dim lienSearchTemplateId As Long = 0
        Using activeConnection As New ccLink.TelteNexClient
            ' The template is found by its exact file name; a missing document leaves the id at 0,
            ' which stops the submit below.
            Dim doc = activeConnection.GetDocumentByDocName("NTS - Lien Search Order Form.pdf", 591, -1000)
            If Not doc Is Nothing Then
                lienSearchTemplateId = doc.DocumentID
            End If
        End Using
        If lienSearchTemplateId = 0 Then
            MessageBox.Show("Could not find document template.")
            Exit Sub
        End If

        ' The existence check below tells whether the download succeeded, because the file is
        ' expected in the file's Downloads folder.
        DownloadDocumentFromCloud(args, 591, -1000, creds, lienSearchTemplateId)

        ' args(2) is joined without a separator, so it must already end in a backslash for this
        ' path to be valid.
        Dim path As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\Downloads"
        Dim templateFilePath As String = path & "\NTS - Lien Search Order Form.pdf"
        If IO.File.Exists(templateFilePath) = False Then
            MessageBox.Show("Could not download document template.")
            Exit Sub
        End If

        Using pdf As New PdfDocument
        pdf.LoadFromFile(templateFilePath)
        ' The AcroForm fields are reached through the widget form; text boxes and check boxes are
        ' told apart by type, and other field types are skipped.
        Dim form As PdfFormWidget = TryCast(pdf.Form, PdfFormWidget)

        For fieldIndex As Integer = 0 To form.FieldsWidget.List.Count - 1
            Dim field As PdfField = TryCast(form.FieldsWidget.List(fieldIndex), PdfField)
            If TypeOf field Is PdfTextBoxFieldWidget Then
                Dim bnTextBox As PdfTextBoxFieldWidget = TryCast(field, PdfTextBoxFieldWidget)
                ' Names are upper-cased, so matching against the template's field names ignores
                ' case. Unmatched names keep the template's value.
                Select Case bnTextBox.Name.ToUpper
                    Case "DATE"
                        bnTextBox.Text = Now.ToString("MM/dd/yyyy")
                    Case "REQUESTORS NAME"
                        bnTextBox.Text = uxContactTextBox.Text.Trim
                    Case "REQUESTORS FILE"
                        bnTextBox.Text = uxFileNumberTextBox.Text.Trim
                    Case "COMPANY NAME"
                        bnTextBox.Text = uxNameTextBox.Text.Trim
                    Case "EMAIL"
                        bnTextBox.Text = uxEmailTextBox.Text.Trim
                    Case "PHONE"
                        bnTextBox.Text = uxPhoneNumberTextBox.Text.Trim
                    Case "BUYERS NAME OR CORPORATION"
                        bnTextBox.Text = uxBuyers.Text.Trim
                    Case "PROPERTY ADDRESS 1"
                        bnTextBox.Text = uxPropertyStreet.Text.Trim
                    ' The template splits the address into four boxes: street, city, state and
                    ' zip.
                    Case "PROPERTY ADDRESS 2"
                        bnTextBox.Text = uxPropertyCity.Text.Trim
                    Case "PROPERTY ADDRESS 3"
                        bnTextBox.Text = uxPropertyState.Text.Trim
                    Case "PROPERTY ADDRESS 4"
                        bnTextBox.Text = uxPropertyZip.Text.Trim
                    Case "OWNERSELLER NAME"
                        bnTextBox.Text = uxSellers.Text.Trim
                    Case "PARCEL ID OR FOLIO"
                        bnTextBox.Text = uxParcel.Text.Trim
                    Case "LEGAL DESCRIPTION 1"
                        bnTextBox.Text = uxLegal.Text.Trim
                    ' These two names are matched but left unchanged, so only the first legal line
                    ' gets the short legal description.
                    Case "LEGAL DESCRIPTION 2"
                    Case "LEGAL DESCRIPTION 3"
                    Case "BLOCK"
                        bnTextBox.Text = uxBlock.Text.Trim
                    Case "LOT"
                        bnTextBox.Text = uxLot.Text.Trim
                    Case "COUNTY"
                        bnTextBox.Text = uxCounty.Text.Trim
                    Case "SPECIAL NOTES 1.0"
                        bnTextBox.Text = uxNotes.Text.Trim
                End Select
            ElseIf TypeOf field Is PdfCheckBoxWidgetFieldWidget Then
                Dim bnCheckBox As PdfCheckBoxWidgetFieldWidget = TryCast(field, PdfCheckBoxWidgetFieldWidget)
                ' Boxes are only ever set to checked, never cleared. So a box left checked in the
                ' template stays checked.
                Select Case field.Name.ToUpper
                    Case "CHECK BOX1"
                        If uxForeclosureCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX2"
                        If uxRefinanceCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX3"
                        If uxTraditionalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX4"
                        If uxShortSaleCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX5"
                        If uxVantLandCheckbox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    ' Boxes 5 and 6 form a yes/no pair for the same checkbox: 6 is checked when
                    ' that checkbox is off. Boxes 13 and 14 work the same way further down.
                    Case "CHECK BOX6"
                        If uxVantLandCheckbox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX7"
                        If uxTaxesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX8"
                        If uxGarbageCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX9"
                        If uxWaterCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX10"
                        If uxLetterCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX11"
                        If uxCodeCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX12"
                        If uxPermitsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX13"
                        If uxRuchCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            bnCheckBox.Checked = True
                        End If
                    Case "CHECK BOX14"
                        If uxRuchCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
                            bnCheckBox.Checked = True
                        End If
                End Select
            End If
        Next

        ' Flattening turns the filled fields into static page content, so the emailed copy cannot
        ' be edited as a form.
        pdf.Form.IsFlatten = True
        ' The output is named after the file number, e.g. file "A123" gives Downloads\A123.pdf.
        ' Any earlier copy is deleted first so the save replaces it.
        If IO.File.Exists(path & "\" & ValidFileName(args(1).Trim) & ".pdf") Then
            IO.File.Delete(path & "\" & ValidFileName(args(1).Trim) & ".pdf")
        End If
        pdf.SaveToFile(path & "\" & ValidFileName(args(1).Trim) & ".pdf")
        End Using

        Dim ccSet As dalreZa.TelteNex = dalreZa.TelteNex.GetSettings
        Dim branchSetting As dalreZa.Branches = dalreZa.Branches.GetSettings

        ' A missing settings object, a missing list and an empty list all end the same way:
        ' message, close, return.
        If branchSetting Is Nothing Then
            MessageBox.Show("Could not find any branches setup. Quitting...")
            Me.Close()
            Exit Sub
        ElseIf branchSetting.Branches Is Nothing Then
            MessageBox.Show("Could not find any branches setup. Quitting...")
            Me.Close()
            Exit Sub
        ElseIf branchSetting.Branches.Count = 0 Then
            MessageBox.Show("Could not find any branches setup. Quitting...")
            Me.Close()
            Exit Sub
        End If

        Dim defaultBranch As dalreZa.Branches.Branch = Nothing
        ' The default branch is the first whose name equals the most recently used company,
        ' ignoring case.
        For Each dr As dalreZa.Branches.Branch In branchSetting.Branches.ToList
            If String.Compare(ccSet.MRUCompany, dr.name, True) = 0 Then
                defaultBranch = dr
                Me.Refresh()
                Exit For
            End If
        Next

        If defaultBranch Is Nothing Then
            MessageBox.Show("Could not find the default branch. Quitting...")
            Me.Close()
            Exit Sub
        End If

        ' Order id is "NTSOL", the trimmed file number and a random non-negative integer, e.g.
        ' file "A123" with 42 gives "NTSOL A123 42". Nothing here checks it for uniqueness.
        Dim rnd As New Random
        Dim orderId As String = "NTSOL " & args(1).Trim & " " & CStr(rnd.Next)

        Using activeConnection As New ccLink.TelteNexClient
            ' The order is stored as "In Process" for this client and master id under the same
            ' partner string used by the document fetch, so its documents can later show in the
            ' grid.
            activeConnection.SaveLienSearchOrderWithPropertyAddressForACCMasterID(args(1).Trim, clientId.ToString, ccMasterId, orderId, "In Process", creds.userName, "NetworkTransactionSolutions", "", "", "", "", "", uxPropertyStreet.Text.Trim)
        End Using

        Dim emailTo(0) As String
        ' The recipient address comes from the API rather than being fixed in the code. No timeout
        ' is caught here, so a failure surfaces as an exception from the click.
        Dim nts_Email As System.Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/documents/getNTSLienSearchEmailAddress"))
        nts_Email.Method = "GET"
        nts_Email.Timeout = 60000
        nts_Email.ContentType = "application/json"
        Dim nts_Email_Serializer As New Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
        Using sr As New IO.StreamReader(nts_Email.GetResponse.GetResponseStream)
            emailTo(0) = sr.ReadToEnd
            ' The response body is a JSON string literal, so it is deserialized to remove the
            ' quotes and escapes.
            emailTo(0) = nts_Email_Serializer.Deserialize(Of String)(emailTo(0))
        End Using

        Dim attachments(0) As String
        attachments(0) = path & "\" & ValidFileName(args(1).Trim) & ".pdf"

        Dim subject As String = "New Lien Search order received from " & uxNameTextBox.Text.Trim & " " & orderId
        Dim body As String = "A new Lien Search order was received from <a href=mailto:" & _
            uxEmailTextBox.Text.Trim & ">" & uxContactTextBox.Text.Trim & _
            "</a> at " & uxNameTextBox.Text.Trim & "<br><br>Order Id: " & orderId.ToString & _
            "<br><br>Property Address:<br>" & uxPropertyStreet.Text.Trim & "<br>" & uxPropertyCity.Text.Trim & ", " & uxPropertyState.Text.Trim & "  " & uxPropertyZip.Text.Trim

        Dim cc As New ccData
        ' The sender is the branch's own address when set. Otherwise it is the email from the
        ' company options stored under the branch path.
        If defaultBranch.EmailAddress <> String.Empty Then
            cc.EmailWithoutDialog(defaultBranch.name, defaultBranch.EmailAddress, emailTo, body, subject, attachments)
        Else
            Dim ccOptionsSettings As dalreZa.CompanyOptionsEmail = dalreZa.CompanyOptionsEmail.GetSettings(defaultBranch.Path)
            cc.EmailWithoutDialog(defaultBranch.name, ccOptionsSettings.EmailAddress, emailTo, body, subject, attachments)
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Posts the client number, file number and partner name as JSON and deserializes the reply
    ''' into lien search rows.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim lienSearchDocuments As New List(Of ccLink.tblLienSearch)
        Try
            Dim httpRequest As System.Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))
            httpRequest.Method = "POST"
            httpRequest.Timeout = 60000
            httpRequest.ContentType = "application/json"

            Dim postData As New LienSearchGetDocumentsRequest
            postData.ClientNo = args(0)
            postData.FileNo = args(1).Trim
            postData.LienSearchPartner = "NetworkTransactionSolutions"

            Dim serializer As New Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim jsonOrderToSend As String = serializer.Serialize(postData)
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(jsonOrderToSend)
            httpRequest.ContentLength = byteArray.Length
            Using datastream As System.IO.Stream = httpRequest.GetRequestStream()
                datastream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using reader As New IO.StreamReader(httpRequest.GetResponse.GetResponseStream)
                Dim json As String = reader.ReadToEnd()
                lienSearchDocuments = serializer.Deserialize(Of List(Of ccLink.tblLienSearch))(json)
            End Using
        Catch ex As Exception
            ' Any failure is only written to the console, and the empty list created above is
            ' returned. The grid then binds to zero rows instead of getting Nothing.
            Console.WriteLine(ex.Message)
        End Try
        e.Result = lienSearchDocuments
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The BeginUpdate/EndUpdate pair batches the grid changes before
    ''' columns are resized to the new data.
    ''' </summary>
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        uxLienSearchDocumentsGridView.DataSource = e.Result
        ' The rule targets rows whose Documentname is empty and is added with Enabled set to
        ' False.
        Dim conditionalForeignFormat As New Telerik.WinControls.UI.ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        conditionalForeignFormat.Enabled = False
        conditionalForeignFormat.CellBackColor = Color.SkyBlue
        uxLienSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(conditionalForeignFormat)
        If Not e.Result Is Nothing Then
            ' Result is read late-bound; when any rows arrived, the first one is made current.
            If e.Result.Count > 0 Then uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxLienSearchDocumentsGridView)
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    ''' <summary>
    ''' Exceptions from any command column are shown to the user instead of escaping the event.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "View"
                    ViewDocument(e)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the chosen row's document into the file's archive folder, then opens it with its
    ''' associated program. If the file did not arrive, nothing is shown.
    ''' </summary>
    Private Sub ViewDocument(ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs)
        Using New WaitCursor
            Try
                Dim cmFileNo As String = args(1).Trim
                ' The document name and id are stored in args(6) and args(7), so they are shared
                ' with anything else that holds this array.
                args(6) = uxLienSearchDocumentsGridView.Rows.Item(e.RowIndex).Cells.Item("Documentname").Value
                args(7) = uxLienSearchDocumentsGridView.Rows.Item(e.RowIndex).Cells.Item("DocumentId").Value
                HelperFunctions.DownloadDocumentFromCloud(cmFileNo, clientId, ccMasterId, args(2), creds, uxLienSearchDocumentsGridView.Rows.Item(e.RowIndex).Cells.Item("DocumentId").Value)
                ' The viewed document sits directly in the archive folder, not in the Downloads
                ' subfolder the order PDF uses.
                Dim path As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\" & args(6)
                If System.IO.File.Exists(path) Then
                    Process.Start(path)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs for every painted cell, so it must stay cheap; cells are reused, which is why Enabled
    ''' is set both ways.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        Select Case e.CellElement.ColumnInfo.Name
            Case "View"
                ' The View button is disabled for rows without a document name.
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
        End Select

        ' Command cells whose button has an image lose their fill and border, so only the image is
        ' drawn.
        If e.CellElement.GetType Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = TryCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If Not commandCell Is Nothing Then
                Dim currentItem As Telerik.WinControls.UI.RadButtonItem = e.CellElement.Children(0)
                If Not currentItem.Image Is Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands this form's shared state to the estoppel form and shows it modally. This form is
    ''' hidden by zero opacity instead of Hide and closes once the dialog returns.
    ''' </summary>
    Private Sub uxEstoppelButton_Click(sender As Object, e As EventArgs) Handles uxEstoppelButton.Click
        Using httpEstoppal As New EstoppelNTS
            httpEstoppal.args = args
            httpEstoppal.creds = creds
            httpEstoppal.dbEngine = dbEngine
            httpEstoppal.logo = logo
            httpEstoppal.clientId = clientId
            httpEstoppal.ccMasterId = ccMasterId
            httpEstoppal.docsInCloud = docsInCloud
            Dim frm As EstoppelNTS = httpEstoppal
            Me.Opacity = 0
            frm.ShowDialog()
        End Using
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing, including the Close calls in the submit handler, is cancelled while the document
    ''' fetch is still running, so RunWorkerCompleted never touches a disposed grid.
    ''' </summary>
    Private Sub LIenSearchNTS_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If _lienSearchDocuments.IsBusy Then
            e.Cancel = True
        End If
    End Sub
End Class
