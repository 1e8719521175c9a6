' Fills a documents grid for one file, either from an archive folder on disk or from a
' comma-separated Docs.dat list when documents are held in the cloud, and lets the user tick
' documents and give each a type. The grid's command cell then downloads ticked cloud documents
' and empties the grid, so LoadDocuments must run again to show them. A second panel builds policy
' records from the policy type, insured, amount, estate interest and ticked endorsements, and
' keeps them in policyTypes, which rgPolicies shows. Paths are built by joining args(2) directly
' with "ARCHIVE DOCUMENTS\" and the cleaned args(1), so args(2) must end with a backslash.
Imports System.IO
Imports System.ServiceModel.Channels
Imports Telerik.WinControls
Imports Telerik.WinControls.UI.Data
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Partial Public Class FATICUWR
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub LoadDocuments()
        Try
            ' The combo column is bound before the rows so that each DocType cell stores a TypeId
            ' but shows its Description.
            With CType(uxDocsGridView.Columns("DocType"), GridViewComboBoxColumn)
                .DisplayMember = "Description"
                .ValueMember = "TypeId"
                .DataSource = UWBLists.documentTypes
            End With
            ' Both branches add to allDocs, so it is cleared first to keep a reload from listing
            ' documents twice.
            allDocs.Clear()
            Dim fileName As String = HelperFunctions.ValidFileName(args(1).Trim)
            Dim folderName As String
            If Not docsInCloud Then
                folderName = args(2).Trim + "ARCHIVE DOCUMENTS\" + fileName
                If Directory.Exists(folderName) Then
                    Dim di As New IO.DirectoryInfo(folderName)
                    ' GetFiles with a pattern searches only the top folder, so files in subfolders
                    ' such as Downloads are not listed here.
                    Dim fileInfos As System.IO.FileInfo() = di.GetFiles("*.*")
                    If fileInfos.Count <> 0 Then
                        For Each dra As FileInfo In fileInfos
                            ' The extension is upper-cased so that "deed.pdf" and "DEED.PDF" both
                            ' match the cases below; other file types are skipped.
                            Dim ext = Path.GetExtension(dra.FullName).ToUpper
                            Select Case ext
                                Case ".TIF", ".TIFF", ".PDF"
                                    ' Local files have no server id, so Id is 0 and Type is left
                                    ' empty for the user to pick in the grid.
                                    Dim doc As New Models.Simplifile.Documents With {
                                        .Name = dra.Name,
                                        .FullName = folderName & "\" & .Name,
                                        .CreateDate = dra.LastWriteTime,
                                        .Selected = False,
                                        .Type = String.Empty,
                                        .Id = 0
                                    }
                                    allDocs.Add(doc)
                            End Select
                        Next
                    End If
                End If
            Else
                Dim cc As New ccData
                cc.GetUploadDocumentsList(args(0).Trim, args(1).Trim, args(2).Trim)
                ' If Docs.dat is missing, nothing is added and the grid binds to an empty list.
                If File.Exists(args(2).Trim + "ARCHIVE DOCUMENTS\" + fileName + "\Docs.dat") Then
                    Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(args(2).Trim + "ARCHIVE DOCUMENTS\" + fileName + "\Docs.dat")
                        parser.TextFieldType = FileIO.FieldType.Delimited
                        parser.SetDelimiters(",")
                        While Not parser.EndOfData
                            Try
                                ' Only the first three fields are used, as name, id and create
                                ' date; extra fields are ignored, and a short row leaves the
                                ' remaining properties at their defaults.
                                Dim currentRow As String() = parser.ReadFields()
                                ' Loop through all fields in the file. 
                                ' If any lines are corrupt, report an error and continue parsing. 
                                Dim currentField As String
                                Dim i As Integer = 0
                                Dim doc As New Models.Simplifile.Documents
                                For Each currentField In currentRow
                                    i += 1
                                    Select Case i
                                        Case 1
                                            doc.Name = currentField
                                        Case 2
                                            ' The string is converted implicitly to the type of
                                            ' Id, so a row like "deed.pdf,abc" throws
                                            ' InvalidCastException here and only that row is
                                            ' skipped.
                                            doc.Id = currentField
                                        Case 3
                                            doc.CreateDate = currentField
                                    End Select
                                Next
                                doc.Selected = False
                                doc.Type = String.Empty
                                ' FullName points into the Downloads subfolder, the same folder
                                ' that CommandCellClick passes to the cloud download.
                                doc.FullName = args(2).Trim + "ARCHIVE DOCUMENTS\" + fileName + "\Downloads\" + doc.Name
                                allDocs.Add(doc)
                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            Catch ex As InvalidCastException
                                MsgBox("A line is not valid and will be skipped.")
                            End Try
                        End While
                    End Using
                End If
                ' Only the cloud list is sorted by name; local files keep the order GetFiles
                ' returned.
                allDocs = allDocs.Select(Function(d) d).OrderBy(Function(d) d.Name).ToList
            End If
            uxDocsGridView.Columns(1).MinWidth = 90
            ' Setting DataSource to Nothing first forces the grid to rebind, because allDocs may
            ' be a different list object.
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
            HelperFunctions.ResizeGridColumns(uxDocsGridView)
        Catch ex As Exception
            ' If loading fails, the warning is shown and the grid keeps whatever it was bound to
            ' before.
            MessageBox.Show("Documents could not be loaded: " & ex.Message, "Load Documents", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' This runs even after a failure, so the grid always repaints.
        uxDocsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub
    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As System.EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            ' The checkbox edit is committed at once, so the ticked value reaches the row and
            ' CellEndEdit fires on the click instead of when the user leaves the cell.
            If TypeOf uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                uxDocsGridView.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxDocsGridView_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        If e.Column.Name = "DocType" Then
            Dim editor As RadDropDownListEditor = DirectCast(uxDocsGridView.ActiveEditor, RadDropDownListEditor)
            ' The handler is removed before it is added, so a second initialisation of the same
            ' editor does not attach it twice.
            RemoveHandler DirectCast(editor.EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler DirectCast(editor.EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If
    End Sub
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
    End Sub

    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            ' If the bound item is not a Documents, row is Nothing, the next line throws, and the
            ' empty Catch skips formatting for that cell.
            Dim row = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            ' Every cell of an opened document becomes read-only; CommandCellClick relies on this
            ' to skip those rows.
            uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = row.Opened
            Select Case e.Column.Name.ToLower
                Case "select"
                    DirectCast(e.CellElement, Telerik.WinControls.RadElement).Enabled = Not row.Opened
                Case "docname"
                    ' The icon comes from the extension in the cell text and is cached in
                    ' ImageList1 under that extension, so the system icon is fetched once per
                    ' extension.
                    Dim fileExt As String = Path.GetExtension(CType(e.CellElement, RadItem).Text)
                    ' Path.GetExtension returns an empty string for a name without an extension,
                    ' so this makes the key "." for such names.
                    If fileExt.IndexOf(".") = -1 Then fileExt = "." & fileExt
                    If Not ImageList1.Images.ContainsKey(fileExt) Then ImageList1.Images.Add(fileExt, IconClass.GetSmallIconFromExtension(fileExt).ToBitmap)
                    DirectCast(e.CellElement, LightVisualElement).Image = ImageList1.Images(fileExt)
                    DirectCast(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    DirectCast(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                Case "upload"
                    ' Upload is enabled only while the row's Select box is ticked, and it is
                    ' turned off again below for opened documents.
                    DirectCast(e.CellElement, RadElement).Enabled = uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value
                    If row.Opened Then
                        DirectCast(e.CellElement, RadElement).Enabled = False
                    End If
            End Select
            ' When a command button has an image, its fill and border are collapsed so that only
            ' the icon shows.
            If CType(e.CellElement, Object).GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
                Dim cmd As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
                If cmd IsNot Nothing Then
                    If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        cmd.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                        cmd.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxDocsGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEndEdit
        ' Column 0 is the Select checkbox and column 2 the DocType combo; ticking an unopened
        ' document opens the type drop-down at once to prompt for a type.
        If e.ColumnIndex = 0 Then
            If e.Row.Cells(0).Value = True Then
                If Not TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents).Opened Then
                    e.Row.Cells(2).BeginEdit()
                    CType(DirectCast(uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListElement).ShowPopup()
                End If
            End If
        End If
    End Sub

    Private Sub uxDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        Try
            'Check for document type selected
            For i As Integer = 0 To uxDocsGridView.Rows.Count - 1
                ' This check runs over all rows before any download starts, so one ticked row
                ' without a type stops the whole batch; in VB an unset Nothing value also equals
                ' String.Empty here.
                If uxDocsGridView.Rows(i).Cells(0).Value = True AndAlso uxDocsGridView.Rows(i).Cells(2).Value = String.Empty Then
                    MessageBox.Show("All documents must have a type selected.", "Instrument Type Missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next
            For i As Integer = 0 To uxDocsGridView.Rows.Count - 1
                If uxDocsGridView.Rows(i).Cells(0).Value = True Then
                    ' Rows made read-only in CellFormatting, meaning opened documents, are not
                    ' downloaded again.
                    If uxDocsGridView.Rows(i).Cells(0).ReadOnly Then Continue For
                    Dim docName As String = uxDocsGridView.Rows(i).Cells(1).Value
                    Dim fileName As String = HelperFunctions.ValidFileName(args(1).Trim)
                    If docsInCloud Then
                        Dim cc As New ccData
                        If cc IsNot Nothing Then
                            Dim doc As Models.Simplifile.Documents = TryCast(uxDocsGridView.Rows(i).DataBoundItem, Models.Simplifile.Documents)
                            If doc IsNot Nothing Then
                                Try
                                    ' Each failed download is reported on its own, and the loop
                                    ' goes on to the next ticked row.
                                    cc.DownloadDocumentFromCloud(args(0).Trim, args(1).Trim, doc.Id, args(2).Trim + "ARCHIVE DOCUMENTS\" + fileName + "\Downloads\", args(2).Trim)
                                Catch ex As Exception
                                    MessageBox.Show("Document " & docName & " could not be downloaded: " & ex.Message, "Download Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End Try
                            End If
                        End If
                    End If
                End If
            Next
            ' After the loop the grid is emptied and allDocs is replaced, even when docsInCloud is
            ' False and nothing was downloaded.
            uxDocsGridView.DataSource = Nothing
            allDocs = New List(Of Models.Simplifile.Documents)
        Catch ex As Exception

        End Try
        uxDocsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        uxNameofInsured.Text = String.Empty
        uxPolicyAmount.Value = 0
        ' If this changes the selection, SelectedIndexChanged runs and may refill the insured name
        ' and amount cleared above and re-tick saved endorsements.
        uxPolicyType.SelectedIndex = 0
        txtOtherPolicyType.Text = String.Empty
        uxExceptionsDeleted.Text = String.Empty

        uxFee.Checked = False
        uxOther.Checked = False
        uxOtherEstate.Text = String.Empty

        uxLease.Checked = False
        rgEndorsements.DataSource = Nothing
        ' The endorsements grid is rebound to rebuild its rows from UWBLists.endorsements.
        rgEndorsements.DataSource = UWBLists.endorsements
    End Sub




    ''' <summary>
    ''' Choosing a type enables the "Other" description box, unticks every endorsement, and for
    ''' loan/mortgage or owner types prefills the insured name and amount and re-ticks the
    ''' endorsements saved for that policy code.
    ''' </summary>
    Private Sub uxPolicyType_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxPolicyType.SelectedIndexChanged
        If uxPolicyType.SelectedItem Is Nothing Then
            txtOtherPolicyType.Text = String.Empty
            txtOtherPolicyType.Enabled = False
            Exit Sub
        End If
        If uxPolicyType.Text.StartsWith("Other") Then
            txtOtherPolicyType.Enabled = True
        Else
            txtOtherPolicyType.Enabled = False
        End If

#Region "Load previously selected endorsements"
        'Reset all to false first
        For Each row In rgEndorsements.Rows
            row.Cells(0).Value = False
        Next

        ' Loan and mortgage are tested before owner, so a type name containing both words is
        ' handled as a loan policy.
        If uxPolicyType.Text.ToLower.Contains("loan") OrElse uxPolicyType.Text.ToLower.Contains("mortgage") Then
            uxNameofInsured.Text = ccmaster.LENDNAME + " " + ccmaster.LENDATTMNT
            If entTILENDER IsNot Nothing Then
                If entTILENDER.COVERAGE.HasValue Then uxPolicyAmount.Value = entTILENDER.COVERAGE.Value
            End If
            ' When this flag is set, the loan amount replaces the lender coverage set just above,
            ' so coverage 200000 with a loan of 180000 ends at 180000.
            If ccmaster.LNDCEQLOAN Then
                uxPolicyAmount.Value = ccmaster.dLoanAmount.Value
            End If
            'load the endorsements previously selected for this record
            Dim policiesWithCodeL As List(Of ccLink.TIENDORSEMENT) = (From i In endorsements Where i.POLICYCD = "L").ToList
            For Each policy As ccLink.TIENDORSEMENT In policiesWithCodeL
                For Each row As GridViewRowInfo In rgEndorsements.Rows
                    ' Saved endorsements are matched to grid rows by trimmed, case-insensitive
                    ' name; a saved name with no matching row is ignored.
                    If DirectCast(row.DataBoundItem, AgentNetTypeData).Description.ToLower.Trim = policy.ENDNAME.ToLower.Trim Then
                        row.Cells(0).Value = True
                    End If
                Next
            Next
        ElseIf uxPolicyType.Text.ToLower.Contains("owner") Then
            uxNameofInsured.Text = ccmaster.BNAMESJOIN
            If entTIOWNER IsNot Nothing Then
                If entTIOWNER.COVERAGE.HasValue Then uxPolicyAmount.Value = entTIOWNER.COVERAGE.Value
            End If
            If ccmaster.OWNCEQSALE Then
                uxPolicyAmount.Value = ccmaster.SALESPRICE.Value
            End If
            'load the endorsements previously selected for this record
            Dim policiesWithCodeO As List(Of ccLink.TIENDORSEMENT) = (From i In endorsements Where i.POLICYCD = "O").ToList
            For Each policy As ccLink.TIENDORSEMENT In policiesWithCodeO
                For Each row As GridViewRowInfo In rgEndorsements.Rows
                    If DirectCast(row.DataBoundItem, AgentNetTypeData).Description.ToLower.Trim = policy.ENDNAME.ToLower.Trim Then
                        row.Cells(0).Value = True
                    End If
                Next
            Next
        End If
#End Region

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Either no selection or an empty value blocks the add; in VB, a SelectedValue of Nothing
        ' also compares equal to String.Empty.
        If uxPolicyType.SelectedItem Is Nothing OrElse uxPolicyType.SelectedValue = String.Empty Then
            MsgBox("Please select Policy Type", MsgBoxStyle.Critical, Me.Text)
            uxPolicyType.Focus()
            Exit Sub
        End If
        ' A type starting with "Other" needs its description filled in before a record is added.
        If uxPolicyType.Text.StartsWith("Other") And String.IsNullOrEmpty(txtOtherPolicyType.Text) Then
            MsgBox("Please enter Policy Type Description", MsgBoxStyle.Critical, Me.Text)
            txtOtherPolicyType.Focus()
            Exit Sub
        End If
        Dim policyTypeRec As New UWRPolicyType
        With policyTypeRec
            .PolicyType = uxPolicyType.SelectedItem.Text
            .FilePolicyId = uxPolicyType.SelectedItem.Value
            .PolicyDescription = txtOtherPolicyType.Text
            .PolicyAmount = New Decimal?(uxPolicyAmount.Value)
            .Insured = uxNameofInsured.Text
            .EstateInterestDescription = uxOtherEstate.Text
            .IsFeeEstateInterest = uxFee.Checked
            .IsLeaseEstateInterest = uxLease.Checked
            .IsOtherEstateInterest = uxOther.Checked
            .ExceptionDeleted = uxExceptionsDeleted.Text
            .endorsements = New List(Of AgentNetTypeData)
            ' Only the endorsement rows ticked in column 0 are stored with the policy.
            For Each row As GridViewRowInfo In rgEndorsements.Rows
                If row.Cells(0).Value = True Then
                    .endorsements.Add(row.DataBoundItem)
                End If
            Next
        End With
        policyTypes.Add(policyTypeRec)
        ' The grid is unbound and rebound so that it shows the item just added to policyTypes.
        rgPolicies.DataSource = Nothing
        rgPolicies.DataSource = policyTypes
        ' The entry panel is reset so the next policy starts blank.
        btnClear_Click(btnClear, New EventArgs)
    End Sub

    Private Sub rgPolicies_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles rgPolicies.CellFormatting
        ' Wrapping lets long policy text show in full inside narrow columns.
        DirectCast(e.CellElement, LightVisualElement).TextWrap = True
    End Sub

    Private Sub rgPolicies_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgPolicies.CommandCellClick
        If e.Column.Name = "Delete" Then
            ' e.RowIndex is used as the list index, so this deletes the right record only while
            ' the grid rows stay in the same order as policyTypes.
            policyTypes.RemoveAt(e.RowIndex)
            rgPolicies.DataSource = Nothing
            rgPolicies.DataSource = policyTypes
        End If
    End Sub
    Private Sub uxOther_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxOther.ToggleStateChanged
        ' The other-estate text box is usable only while Other is checked; unchecking disables it
        ' without clearing its text.
        If uxOther.Checked Then
            uxOtherEstate.Enabled = True
        Else
            uxOtherEstate.Enabled = False
        End If
    End Sub

    Private Sub uxPolicyType_PopupOpening(sender As Object, e As ComponentModel.CancelEventArgs) Handles uxPolicyType.PopupOpening
        ' The drop-down window is resized every time before it opens.
        HelperFunctions.ResizeDropDownWindow(uxPolicyType.DropDownListElement)
    End Sub

    Private Function GetUWRDocFromSimpDoc(doc As Models.Simplifile.Documents) As UWRDocument
        Dim retDoc As New UWRDocument
        With retDoc
            .description = doc.DisplayText
            .docName = doc.Name
            .docType = doc.Type
            .documentID = doc.Id
            ' documentType is set only when a document type's Description equals doc.Type exactly;
            ' otherwise it keeps its default.
            Dim type = UWBLists.documentTypes.Where(Function(t) t.Description = doc.Type).FirstOrDefault
            If type IsNot Nothing Then .documentType = type.Description
        End With
        Return retDoc
    End Function

End Class
