' Handles the file view's document and email grids, its linked labels, the notes grid and the row
' of buttons that start outside programs for the current file. The document grid renames a file
' while its name cell is validated, either by moving it on disk or through ccData when
' _docsInCloud is set. The flag _isDoubleClick links the double-click handler to both grids'
' begin-edit handlers, so a double-click opens documents without entering edit mode. Most gateway
' buttons build the same 18-slot argument array from this control's file fields and the main
' form's branch, then pass it to ccData with a program number. The search, lien search, survey,
' e-recording and title search buttons check IsFileLocked first and always rebuild the search
' grids through RefreshGatewayItems afterwards.
Imports System.ComponentModel

Imports System.IO
Imports System.Web

Imports Microsoft.WindowsAzure.Storage.Blob

Imports welteTix
Imports welteTix.ccLink
Imports IxmeFen.ccDatum2
Imports IxmeFen.ccDatum4

Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.TextPrimitiveUtils
Imports Telerik.WinControls.UI

Imports TelerikControls
Imports TxURSystem

Partial Public Class FileNumberInfo
    Inherits UserControl

    Private Sub uxDocsGrid_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxDocsGrid.CellValidating

        ' Runs only while a cell is really being edited, so validation raised when editing is not
        ' active never renames anything.
        If uxDocsGrid.IsInEditMode Then

            ' A name with any character that Windows forbids in file names is rejected without a
            ' message, and the editor stays open.
            If e.Value.ToString.IndexOfAny(System.IO.Path.GetInvalidFileNameChars) <> -1 Then
                e.Cancel = True
            Else
                Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)

                If Not doc Is Nothing Then
                    Dim sNewName As String

                    ' Trimming means a name made only of spaces counts as empty, and an empty name
                    ' is left as it was with no error.
                    sNewName = e.Value.ToString.Trim

                    If sNewName <> String.Empty Then

                        ' Keeps the old extension when the user leaves it off: renaming
                        ' "report.pdf" to "summary" gives "summary.pdf". A name that has its own
                        ' extension, such as "summary.txt", is used as typed.
                        If Path.GetExtension(sNewName) = String.Empty Then
                            sNewName += Path.GetExtension(e.OldValue)
                        End If

                        ' The comparison ignores case, so changing "Report.PDF" to "report.pdf"
                        ' counts as no change and nothing is renamed.
                        If String.Compare(doc.name, sNewName, True) <> 0 Then

                            If Not _docsInCloud Then

                                ' For local documents the rename happens only if the source file
                                ' still exists. If it is missing, the row is left unchanged and
                                ' the edit is not cancelled.
                                If System.IO.File.Exists(doc.fullName) Then
                                    Dim newPath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(doc.fullName), sNewName)

                                    ' Checking the target first gives a clear message and keeps
                                    ' File.Move from overwriting or failing on a file that already
                                    ' exists.
                                    If System.IO.File.Exists(newPath) Then
                                        MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                        e.Cancel = True
                                        Exit Sub
                                    End If

                                    ' Only IOException is caught here. The document's fields are
                                    ' updated only after the move succeeds, so the row never
                                    ' points to a path that does not exist.
                                    Try
                                        System.IO.File.Move(doc.fullName, newPath)
                                    Catch ex As System.IO.IOException
                                        MessageBox.Show(Me, ex.Message, "Rename")
                                        e.Cancel = True
                                        Exit Sub
                                    End Try

                                    doc.name = sNewName
                                    doc.displayText = sNewName
                                    doc.fullName = newPath
                                    doc.modifiedDate = Now()
                                End If
                            Else
                                ' For cloud documents the duplicate check runs against the
                                ' in-memory _docs list, not the file system. SingleOrDefault
                                ' throws if more than one entry already has this name.
                                Dim Item = (From d In _docs Where d.name = sNewName Select d).SingleOrDefault
                                If Item Is Nothing Then
                                    Dim _ccData As New ccData

                                    If Not _ccData Is Nothing Then

                                        ' The row is updated only if ccData reports success. A
                                        ' False result cancels the edit without a message.
                                        If _ccData.UpdateTblDocumentChangeDocumentName(doc.id, doc.name, sNewName, _clientNo, _fileNo) Then

                                            ' The new full name keeps the old directory part and
                                            ' swaps in the new file name.
                                            Dim sNewFullname As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(doc.fullName), sNewName)
                                            doc.name = sNewName
                                            doc.displayText = sNewName
                                            doc.fullName = sNewFullname
                                            doc.modifiedDate = Now()
                                        Else
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If

                            ' Makes the grid redraw its rows so that the changed name and date
                            ' show at once.
                            uxDocsGrid.TableElement.Update(GridUINotifyAction.RowInserted)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Consumes the flag set by a double-click, so that the edit a double-click would start is
    ''' cancelled once and later edits work as usual.
    ''' </summary>
    Private Sub uxDocsGrid_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles uxDocsGrid.CellBeginEdit
        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The flag is set after documents are opened. The begin-edit handlers of both grids read and
    ''' clear it.
    ''' </summary>
    Private Sub uxDocsGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGrid.CellDoubleClick
        OpenSelectedDocuments()
        _isDoubleClick = True
    End Sub

    Private Sub uxEmailsGrid_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CellEndEdit
        ' On Error Resume Next skips any failing statement below, including a failed cast or a
        ' null row item, so this handler never raises.
        On Error Resume Next
        ' Queues an Enter keystroke to the control that has focus.
        SendKeys.Send("{ENTER}")

        If Not uxEmailsGrid.CurrentRow Is Nothing Then
            uxEmailsGrid.CurrentRow.EnsureVisible()
        End If

        ' The edited value is copied into the bound item's Notes. The server write of the same
        ' value happens earlier, in uxEmailsGrid_CellValidating.
        Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)

        doc.Notes = CType(e.Value, String)
        uxEmailsGrid.TableElement.Update(GridUINotifyAction.RowInserted)
    End Sub

    ''' <summary>
    ''' Shares _isDoubleClick with the document grid, so a pending double-click flag is cleared by
    ''' whichever grid starts an edit first.
    ''' </summary>
    Private Sub uxEmailsGrid_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles uxEmailsGrid.CellBeginEdit
        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the edited value to the server as the document's secondary name on each validation
    ''' during editing, before CellEndEdit stores it locally as Notes.
    ''' </summary>
    Private Sub uxEmailsGrid_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxEmailsGrid.CellValidating

        If uxEmailsGrid.IsInEditMode Then
            Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)

            If Not doc Is Nothing Then
                ' The client is disposed by Using right after the single update call.
                Using db = New welteTix.ccLink.TelteNexClient
                    db.UpdateTblDocumentChangeSecondaryName(doc.id, _clientId, e.Value)
                End Using
            End If
        End If

    End Sub

    Private Sub uxEmailSearch_TextChanged(sender As Object, e As EventArgs) Handles uxEmailSearch.TextChanged
        ' Old filters are always removed first, so clearing the search box shows every email
        ' again.
        uxEmailsGrid.FilterDescriptors.Clear()

        If uxEmailSearch.Text.Length = 0 Then Return

        ' The two conditions are joined with Or: a row is kept when its Name or its Notes contains
        ' the typed text.
        Dim filterDescriptor As New Telerik.WinControls.Data.CompositeFilterDescriptor
        filterDescriptor.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("Name", Telerik.WinControls.Data.FilterOperator.Contains, uxEmailSearch.Text))
        filterDescriptor.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("Notes", Telerik.WinControls.Data.FilterOperator.Contains, uxEmailSearch.Text))
        filterDescriptor.LogicalOperator = Telerik.WinControls.Data.FilterLogicalOperator.Or
        uxEmailsGrid.FilterDescriptors.Add(filterDescriptor)
    End Sub

    Private Sub uxDocumentSearch_TextChanged(sender As Object, e As EventArgs) Handles uxDocumentSearch.TextChanged
        ' Same pattern as the email search. Removing the filter first means an empty box shows all
        ' documents.
        uxDocsGrid.FilterDescriptors.Clear()

        If uxDocumentSearch.Text.Length = 0 Then Return

        Dim filterDescriptor As New CompositeFilterDescriptor
        filterDescriptor.FilterDescriptors.Add(New FilterDescriptor("Name", FilterOperator.Contains, uxDocumentSearch.Text))
        ' The search text is matched against the FileSize column as well as Name, so typing digits
        ' can match sizes.
        filterDescriptor.FilterDescriptors.Add(New FilterDescriptor("FileSize", FilterOperator.Contains, uxDocumentSearch.Text))
        filterDescriptor.LogicalOperator = FilterLogicalOperator.Or
        uxDocsGrid.FilterDescriptors.Add(filterDescriptor)
    End Sub

    Private Sub uxAddNotes_Click(sender As Object, e As EventArgs) Handles uxAddNotes.Click
        AddNotesEmail()
    End Sub

    Private Sub AddNotesEmail()
        If Not uxEmailsGrid.CurrentRow Is Nothing Then
            ' Opens the editor on the cell at column index 3. Reordering the grid's columns
            ' changes which field this edits.
            uxEmailsGrid.CurrentRow.Cells(3).BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Finds the linked text run under the mouse. The control-relative mouse point is converted
    ''' with RadLabel1's label element, then lines and the runs in each line are scanned in order,
    ''' and the first run that has a link and whose drawing rectangle contains the point is
    ''' returned. Returns Nothing when no linked run is hit.
    ''' </summary>
    Private Function IsMouseOverBlock(textBlock As FormattedTextBlock, e As MouseEventArgs) As FormattedText
        Dim relativePoint As Point = Me.RadLabel1.LabelElement.PointFromControl(e.Location)

        For i As Integer = 0 To textBlock.Lines.Count - 1
            Dim line As TextLine = textBlock.Lines(i)

            For j As Integer = 0 To line.List.Count - 1
                Dim child As FormattedText = line.List(j)

                ' Runs without a link are skipped even if the point is inside them, so plain text
                ' in the label is never clickable.
                If Not String.IsNullOrEmpty(child.Link) Then
                    If child.DrawingRectangle.Contains(relativePoint) Then
                        Return child
                    End If

                End If
            Next
        Next

        Return Nothing
    End Function

#Region "Label Link Clicked Event"
    Private Sub RadLabel8_MouseDown(sender As Object, e As MouseEventArgs) Handles RadLabel8.MouseDown
        ' Reads the non-public textPrimitiveImpl field by reflection from the element at
        ' Children(2).Children(1) of the label's element tree, to reach the formatted text block.
        ' This depends on that exact tree shape and field name.
        Dim primitive As TextPrimitiveHtmlImpl = CType(Me.RadLabel8.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.SetProperty).GetValue(Me.RadLabel8.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl)
        Dim textBlock As FormattedTextBlock = primitive.TextBlock
        Dim frmtTxt As FormattedText = IsMouseOverBlock(textBlock, e)

        If Not frmtTxt Is Nothing Then
            Dim sName As String = frmtTxt.Text

            ' Strips parentheses from the link text, so a link shown as "(Seller)" is passed on as
            ' "Seller".
            sName = sName.Replace("(", String.Empty)
            sName = sName.Replace(")", String.Empty)

            Dim _ccData As New ccData
            Dim args() As String = Nothing
            ' The args array is passed as Nothing, and the cleaned link text goes in as the one
            ' name argument, along with the current client, file, database path and cloud flag.
            _ccData.ShowEmailForms(args, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", sName, "")
        End If

        ' Refresh runs whether or not a link was hit, to repaint the label after the click.
        Me.RadLabel8.Refresh()
    End Sub
    ''' <summary>
    ''' Same link handling as RadLabel8_MouseDown, applied to uxPropertyLabel.
    ''' </summary>
    Private Sub uxPropertyLabel_MouseDown(sender As Object, e As MouseEventArgs) Handles uxPropertyLabel.MouseDown
        Dim primitive As TextPrimitiveHtmlImpl = CType(Me.uxPropertyLabel.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.SetProperty).GetValue(Me.uxPropertyLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl)
        Dim textBlock As FormattedTextBlock = primitive.TextBlock
        Dim frmtTxt As FormattedText = IsMouseOverBlock(textBlock, e)

        If Not frmtTxt Is Nothing Then
            Dim sName As String = frmtTxt.Text

            sName = sName.Replace("(", String.Empty)
            sName = sName.Replace(")", String.Empty)

            Dim _ccData As New ccData
            Dim args() As String = Nothing
            _ccData.ShowEmailForms(args, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", sName, "")
        End If

        Me.uxPropertyLabel.Refresh()
    End Sub
    ''' <summary>
    ''' Same link handling as RadLabel8_MouseDown, applied to RadLabel5.
    ''' </summary>
    Private Sub RadLabel5_MouseDown(sender As Object, e As MouseEventArgs) Handles RadLabel5.MouseDown
        Dim primitive As TextPrimitiveHtmlImpl = CType(Me.RadLabel5.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.SetProperty).GetValue(Me.RadLabel5.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl)
        Dim textBlock As FormattedTextBlock = primitive.TextBlock
        Dim frmtTxt As FormattedText = IsMouseOverBlock(textBlock, e)

        If Not frmtTxt Is Nothing Then
            Dim sName As String = frmtTxt.Text


            sName = sName.Replace("(", String.Empty)
            sName = sName.Replace(")", String.Empty)

            Dim _ccData As New ccData
            Dim args() As String = Nothing
            _ccData.ShowEmailForms(args, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", sName, "")

        End If

        Me.RadLabel5.Refresh()
    End Sub

    ''' <summary>
    ''' Same link handling as RadLabel8_MouseDown, applied to RadLabel6.
    ''' </summary>
    Private Sub RadLabel6_MouseDown(sender As Object, e As MouseEventArgs) Handles RadLabel6.MouseDown
        Dim primitive As TextPrimitiveHtmlImpl = CType(Me.RadLabel6.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.SetProperty).GetValue(Me.RadLabel6.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl)
        Dim textBlock As FormattedTextBlock = primitive.TextBlock
        Dim frmtTxt As FormattedText = IsMouseOverBlock(textBlock, e)


        If Not frmtTxt Is Nothing Then
            Dim sName As String = frmtTxt.Text

            sName = sName.Replace("(", String.Empty)
            sName = sName.Replace(")", String.Empty)

            Dim _ccData As New ccData
            Dim args() As String = Nothing
            _ccData.ShowEmailForms(args, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", sName, "")
        End If

        Me.RadLabel6.Refresh()
    End Sub

    ''' <summary>
    ''' Same link handling as RadLabel8_MouseDown, applied to RadLabel7.
    ''' </summary>
    Private Sub RadLabel7_MouseDown(sender As Object, e As MouseEventArgs) Handles RadLabel7.MouseDown
        Dim primitive As TextPrimitiveHtmlImpl = CType(Me.RadLabel7.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.SetProperty).GetValue(Me.RadLabel7.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl)
        Dim textBlock As FormattedTextBlock = primitive.TextBlock
        Dim frmtTxt As FormattedText = IsMouseOverBlock(textBlock, e)

        If Not frmtTxt Is Nothing Then
            Dim sName As String = frmtTxt.Text

            sName = sName.Replace("(", String.Empty)
            sName = sName.Replace(")", String.Empty)

            Dim _ccData As New ccData
            Dim args() As String = Nothing
            _ccData.ShowEmailForms(args, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", sName, "")
        End If

        Me.RadLabel7.Refresh()
    End Sub
#End Region

    Private Sub uxNotesGrid_CurrentRowChanging(sender As Object, e As CurrentRowChangingEventArgs) Handles uxNotesGrid.CurrentRowChanging
        ' Loads the note only when both the old and the new row exist, so the first selection,
        ' when there is no current row yet, does not load text here.
        If Not e.NewRow Is Nothing AndAlso Not e.CurrentRow Is Nothing Then
            Dim note As FILENOTE = CType(e.NewRow.DataBoundItem, FILENOTE)

            txtNotes.Clear()

            ' The text control is cleared and then loaded in the format IsRTFText detects, so
            ' plain notes are not read as broken RTF.
            If IsRTFText(note.TEXT) Then
                txtNotes.Load(note.TEXT, TXTextControl.StringStreamType.RichTextFormat)
            Else
                txtNotes.Load(note.TEXT, TXTextControl.StringStreamType.PlainText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats text as RTF only when its first five characters are exactly "{\rtf": "{\rtf1\ansi..."
    ''' gives True, while "{\RTF1" or text shorter than five characters gives False. The check is
    ''' case-sensitive, and a Nothing argument would throw on Length.
    ''' </summary>
    Private Function IsRTFText(sText As String) As Boolean
        Dim bIsRtf As Boolean = False

        If sText.Length >= 5 Then
            If sText.Substring(0, 5) = "{\rtf" Then
                bIsRtf = True
            End If
        End If

        Return bIsRtf
    End Function

    Private Sub uxLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxLienSearchButton.Click

        Try

            ' Dim args(17) makes 18 slots, indices 0 to 17. Only 0 to 5, 16 and 17 are filled, and
            ' slots 6 to 15 stay Nothing. Slot 5 is always the string "True".
            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            ' The outside program starts only when the file is not locked. Otherwise the user is
            ' told the file is in use.
            If Not IsFileLocked() Then
                Dim _ccData As New ccData
                _ccData.StartProgram(1, args)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If


        Catch ex As Exception
            ' Any failure while building the arguments or starting the program is shown as a
            ' message. The refresh below still runs afterwards.
            MessageBox.Show(ex.Message)
        End Try

        ' Runs whether or not the program started, so the search grids show whatever the server
        ' now holds for this file.
        RefreshGatewayItems()
    End Sub

    Private Sub RefreshGatewayItems()

        ' With _ccMasterId equal to 0 nothing is fetched, and the grids are rebound to the lists
        ' they already hold.
        If _ccMasterId <> 0 Then

            Using db = New TelteNexClient
                ' All three lists are replaced with new BindingLists built from the server results
                ' for this master id and client, inside one client instance.
                _titleSearches = New BindingList(Of tblTitleSearch)(db.GetTitleSearchesByCCMasterID(_ccMasterId, _clientId).ToList)
                _lienSearches = New BindingList(Of tblLienSearch)(db.GetLienSearchesByCCMasterID(_ccMasterId, _clientId).ToList)
                _surveys = New BindingList(Of tblSurvey)(db.GetSurveySearchesByCCMasterID(_ccMasterId, _clientId).ToList)
            End Using

            ' The partner columns are only ever switched on here, never off. Once any lien search
            ' has a partner invoice number or order id, that column stays visible for later
            ' refreshes.
            For Each item In _lienSearches

                If item.PartnerInvoiceNumber <> String.Empty Then
                    uxLienSearchDocumentsGridView.Columns("PartnerInvoiceNumber").IsVisible = True
                End If
                If item.PartnerOrderID <> String.Empty Then
                    uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = True
                End If

            Next


        End If

        ' Each grid is bound, then ResizeGridColumns runs, then Fill mode stretches the columns to
        ' the grid width. Setting Fill last keeps it as the final sizing step.
        uxTitleSearchDocumentsGridView.DataSource = _titleSearches
        ResizeGridColumns(uxTitleSearchDocumentsGridView)
        uxTitleSearchDocumentsGridView.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        uxLienSearchDocumentsGridView.DataSource = _lienSearches
        ResizeGridColumns(uxLienSearchDocumentsGridView)
        uxLienSearchDocumentsGridView.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        uxSurveyDocumentsGridView.DataSource = _surveys
        ResizeGridColumns(uxSurveyDocumentsGridView)
        uxSurveyDocumentsGridView.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
    End Sub
    ''' <summary>
    ''' Same flow as the lien search button with program number 10. Exceptions are discarded without
    ''' a message, but the grids are still refreshed.
    ''' </summary>
    Private Sub uxSurveyButton_Click(sender As Object, e As EventArgs) Handles uxSurveyButton.Click

        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            If Not IsFileLocked() Then
                Dim _ccData As New ccData
                _ccData.StartProgram(10, args)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If


        Catch ex As Exception

        End Try

        RefreshGatewayItems()
    End Sub
    ''' <summary>
    ''' Same flow with program number 4. Any exception is discarded, and RefreshGatewayItems still
    ''' runs.
    ''' </summary>
    Private Sub uxErecordingButton_Click(sender As Object, e As EventArgs) Handles uxErecordingButton.Click

        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            If Not IsFileLocked() Then
                Dim _ccData As New ccData
                _ccData.StartProgram(4, args)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If

        Catch ex As Exception
        End Try

        RefreshGatewayItems()

    End Sub
    ''' <summary>
    ''' Same flow with program number 3. Exceptions are discarded silently, and the grids are
    ''' refreshed afterwards.
    ''' </summary>
    Private Sub uxTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxTitleSearchButton.Click

        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            If Not IsFileLocked() Then
                Dim _ccData As New ccData
                _ccData.StartProgram(3, args)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If

        Catch ex As Exception

        End Try

        RefreshGatewayItems()

    End Sub

    ''' <summary>
    ''' Builds the standard argument array and starts program 14. There is no lock check and no grid
    ''' refresh, and exceptions are discarded.
    ''' </summary>
    Private Sub uxDoxPassportButton_Click(sender As Object, e As EventArgs) Handles uxDoxPassportButton.Click

        Try
            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode
            Dim _ccData As New ccData
            _ccData.StartProgram(14, args)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts program 20 with the standard arguments. The file lock is not checked, the grids are
    ''' not refreshed, and errors are discarded.
    ''' </summary>
    Private Sub uxGatewayButton_Click(sender As Object, e As EventArgs) Handles uxGatewayButton.Click

        Try
            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            Dim _ccData As New ccData
            _ccData.StartProgram(20, args)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts program 28 with the standard arguments, without a lock check or refresh. Exceptions
    ''' are discarded.
    ''' </summary>
    Private Sub uxNotaryLoopButton_Click(sender As Object, e As EventArgs) Handles uxNotaryLoopButton.Click

        Try
            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            Dim _ccData As New ccData
            _ccData.StartProgram(28, args)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Calls GetOrderExpressOrders instead of StartProgram, passing the client, file, database path
    ''' and the user-group settings from the main form. No argument array is built, and errors are
    ''' shown as a message.
    ''' </summary>
    Private Sub uxOrderExpressButton_Click(sender As Object, e As EventArgs) Handles uxOrderExpressButton.Click

        Try
            Dim _ccData As New ccData
            _ccData.GetOrderExpressOrders(_clientNo, _dataPaths.DatabasesPath, _fileNo, MainForm1.companyOptions.AllowUserGroups, MainForm1.branchCurrent.MyUserGroup)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Starts program 31 with the standard arguments, without a lock check or refresh. Exceptions
    ''' are discarded without a message.
    ''' </summary>
    Private Sub uxPaymentTrackingButton_Click(sender As Object, e As EventArgs) Handles uxPaymentTrackingButton.Click

        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            Dim _ccData As New ccData
            _ccData.StartProgram(31, args)

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Starts program 32 with the standard arguments, without a lock check or refresh. Exceptions
    ''' are discarded without a message.
    ''' </summary>
    Private Sub uxTitleCurativeButton_Click(sender As Object, e As EventArgs) Handles uxTitleCurativeButton.Click

        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            Dim _ccData As New ccData
            _ccData.StartProgram(32, args)

        Catch ex As Exception


        End Try
    End Sub


    ''' <summary>
    ''' Builds the standard argument array but calls StartTaxCertificate with it and the cloud flag
    ''' instead of StartProgram. Failures are shown as a message, and the grids are not refreshed.
    ''' </summary>
    Private Sub uxTaxCertificateButton_Click(sender As Object, e As EventArgs) Handles uxTaxCertificateButton.Click
        Try

            Dim args(17) As String
            args(0) = _clientNo
            args(1) = _fileNo
            args(2) = _dataPaths.DatabasesPath
            args(3) = MainForm1.branchCurrent.EmailFriendlyName
            args(4) = MainForm1.branchCurrent.EmailAddress
            args(5) = "True"
            args(16) = _setlAgent
            args(17) = _bankCode

            Dim _ccData As New ccData
            _ccData.StartTaxCertificate(args, _docsInCloud)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub

End Class
