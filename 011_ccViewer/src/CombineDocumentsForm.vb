' Lets the user pick documents filed under one file number, put them in order and merge them into
' a single PDF. LoadDocuments fills _myDocs from a local archive folder or, in cloud mode, from a
' Docs.dat list, and binds it to the available grid. The Add command moves documents into the
' ordered _myDocsSelected list, which the selection grid shows. Both lists hold the same Documents
' objects, so setting Opened on one greys out its row in the available grid. On Combine, each
' selected file is turned into a PDF, the PDFs are merged in list order, and the saved path is
' left in NewName.
Imports System.ComponentModel
Imports System.IO

Public Class CombineDocumentsForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Chooses the source. False reads the archive folder directly; True reads the Docs.dat list
    ''' and downloads files only when Combine needs them.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    Public FileNo As String = String.Empty
    ''' <summary>
    ''' Must be set before the form loads. If it is Nothing, LoadDocuments fails on its first path
    ''' and only shows the error message.
    ''' </summary>
    Public DataPath As DataPaths = Nothing
    Public ClientNo As String = String.Empty
    ''' <summary>
    ''' The form's result: the path of the merged PDF after a successful combine, and empty
    ''' otherwise, because uxCombineButton_Click clears it first.
    ''' </summary>
    Public NewName As String = String.Empty
    ''' <summary>
    ''' Every document that can be chosen, shown in uxDocsAll. Items are never removed while the
    ''' form is open; being chosen is tracked through Opened.
    ''' </summary>
    Private _myDocs As BindingList(Of Documents) = New BindingList(Of Documents)
    ''' <summary>
    ''' The chosen documents in merge order. Up and Down swap items here, and Combine reads them in
    ''' this order.
    ''' </summary>
    Private _myDocsSelected As BindingList(Of Documents) = New BindingList(Of Documents)

    Public Sub New()
        InitializeComponent()
        ' The Add command cell and a double click on a row share one handler, so either adds the
        ' selected rows.
        AddHandler uxDocsAll.CommandCellClick, AddressOf uxDocsAll_CommandCellClick
        AddHandler uxDocsAll.CellDoubleClick, AddressOf uxDocsAll_CommandCellClick
    End Sub

    Private Sub CombineDocumentsForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sorting by DisplayText affects only the available grid, so the selection grid keeps the
        ' order the user builds.
        uxDocsAll.Columns(1).MinWidth = 90
        uxDocsAll.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DisplayText", ComponentModel.ListSortDirection.Ascending))
        uxDocsAll.EnableSorting = True

        uxDocsSelected.Columns(1).MinWidth = 90

        LoadDocuments()
    End Sub

    ''' <summary>
    ''' Rebuilds _myDocs and rebinds both grids. _myDocsSelected is not cleared, so documents chosen
    ''' earlier stay in the selection. Any exception outside the per-row parser loop stops the load
    ''' and shows one message box.
    ''' </summary>
    Public Sub LoadDocuments()
        _myDocs.Clear()
        Dim ccData As welteTix.ccData
        Dim myDoc As Documents
        Try
            ' ArchivedDocumentsPath is joined to this name with no separator added, so the
            ' configured path has to end with one.
            Dim validFilename = welteTix.HelperFunctions.ValidFileName(FileNo)
            If Not DocsInCloud Then
                ' We are in r Local machine instance
                Dim documentsPath As String = DataPath.ArchivedDocumentsPath + validFilename
                If Directory.Exists(documentsPath) Then
                    Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(documentsPath)
                    Dim archiveFiles As IO.FileInfo() = di.GetFiles("*.*")
                    If archiveFiles.Count = 0 Then

                    Else
                        For Each dra As IO.FileInfo In archiveFiles
                            Console.WriteLine(IO.Path.GetExtension(dra.FullName).ToUpper)

                            ' Extensions are compared in upper case, so "Scan.Pdf" and "scan.PDF"
                            ' both give ".PDF". Markup and mail files are never listed.
                            Select Case IO.Path.GetExtension(dra.FullName).ToUpper
                                Case ".XML", ".HTM", ".HTML", ".EML", ".MSG"
                                    ' skip
                                Case Else
                                    myDoc = New Documents
                                    myDoc.Name = dra.Name
                                    myDoc.DisplayText = dra.Name
                                    ' Local documents already sit on disk, so FullName points
                                    ' straight at the archive file and Id stays 0.
                                    myDoc.FullName = documentsPath + "\" + myDoc.Name
                                    myDoc.CreateDate = dra.LastWriteTime
                                    myDoc.Id = 0
                                    myDoc.FileSize = dra.Length
                                    myDoc.Opened = String.Empty
                                    _myDocs.Add(myDoc)
                            End Select
                        Next
                    End If
                End If
            Else
                ' We are reading a cloud instance
                ccData = New welteTix.ccData
                ' Called before Docs.dat is read; the list file is read only if it exists
                ' afterwards. If it is absent, the available list is left empty.
                ccData.GetUploadDocumentsList(ClientNo, FileNo, DataPath.DatabasesPath)
                If File.Exists(DataPath.ArchivedDocumentsPath + validFilename + "\Docs.dat") Then
                    Using parser As FileIO.TextFieldParser = New FileIO.TextFieldParser(DataPath.ArchivedDocumentsPath + validFilename + "\Docs.dat")
                        parser.TextFieldType = FileIO.FieldType.Delimited
                        parser.SetDelimiters(",")
                        Dim currentRow As String()
                        ' Each line is name, id, date and size, in that order. A line that throws
                        ' shows its own message and the loop goes on with the next line, so one
                        ' bad line costs only that document.
                        Do While Not parser.EndOfData
                            Try
                                currentRow = parser.ReadFields()
                                Dim currentField As String
                                Dim myDoc2 = New Documents
                                Dim iterator As Integer = 0
                                For Each currentField In currentRow
                                    iterator += 1
                                    Select Case iterator
                                        Case 1
                                            myDoc2.Name = currentField
                                            myDoc2.DisplayText = currentField
                                        Case 2
                                            myDoc2.Id = currentField
                                        Case 3
                                            ' An empty date skips only this field, through
                                            ' Continue For, and CreateDate keeps its default. For
                                            ' example, "Deed.docx,17,,2048" gives Id 17, no date
                                            ' and FileSize 2048.
                                            If currentField = String.Empty Then Continue For
                                            myDoc2.CreateDate = CDate(currentField)
                                        Case 4
                                            ' An empty size counts as 0 instead of failing CLng.
                                            ' Extra fields beyond the fourth are ignored.
                                            If currentField = String.Empty Then currentField = "0"
                                            myDoc2.FileSize = CLng(currentField)
                                    End Select
                                Next
                                ' Cloud documents point into the Downloads subfolder, where the
                                ' file may not exist yet; uxCombineButton_Click downloads it the
                                ' first time it is needed.
                                myDoc2.FullName = DataPath.ArchivedDocumentsPath + validFilename + "\Downloads\" + myDoc2.Name
                                myDoc2.Opened = String.Empty

                                Select Case IO.Path.GetExtension(myDoc2.Name).ToUpper
                                    Case ".XML", ".HTM", ".HTML", ".EML", ".MSG"
                                    ' skip
                                    Case Else
                                        _myDocs.Add(myDoc2)
                                End Select

                            Catch ex As Exception
                                MessageBox.Show(Me, ex.Message, "ReadingDocList")
                            End Try
                        Loop
                    End Using
                End If
            End If

            ' The data source is cleared before it is set again, so the grid rebinds from scratch
            ' on every reload.
            uxDocsAll.DataSource = Nothing
            uxDocsAll.DataSource = _myDocs
            If _myDocs.Count > 0 Then
                uxDocsAll.ChildRows(0).IsCurrent = True
            End If

            welteTix.HelperFunctions.ResizeGridColumns(uxDocsAll)

            ' Columns are resized while this grid holds the full document list. The grid is then
            ' rebound to the selection list below.
            uxDocsSelected.DataSource = Nothing
            uxDocsSelected.DataSource = _myDocs
            welteTix.HelperFunctions.ResizeGridColumns(uxDocsSelected)


            uxDocsSelected.DataSource = Nothing
            uxDocsSelected.DataSource = _myDocsSelected
            If _myDocsSelected.Count > 0 Then
                uxDocsSelected.ChildRows(0).IsCurrent = True
            End If

            ' Clears the current row that was set above, so no available document starts out
            ' marked as current.
            uxDocsAll.CurrentRow = Nothing
            uxDocsAll.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.DataChanged)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadDocuments")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both grids. Because cell elements are reused as rows scroll, every branch sets or
    ''' resets its values, so an image or a grey state from one row does not show on another.
    ''' </summary>
    Private Sub CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocsAll.CellFormatting, uxDocsSelected.CellFormatting
        Try
            ' A non-empty Opened means the document is already in the selection. Its cells are
            ' disabled and greyed out in both grids.
            If e.Row.Cells Is Nothing OrElse e.Row.Cells("Opened").Value Is Nothing OrElse e.Row.Cells("Opened").Value.ToString = String.Empty Then
                e.CellElement.Enabled = True
                e.CellElement.BackColor = Color.White
            Else
                e.CellElement.Enabled = False
                e.CellElement.BackColor = Color.LightGray
            End If

            If e.Column.Name.ToLower = "displaytext" Then
                Dim row As Documents = CType(e.Row.DataBoundItem, Documents)
                If row IsNot Nothing Then
                    Dim ext As String = IO.Path.GetExtension(row.Name)
                    ' GetExtension returns an empty string for a name without an extension. The
                    ' dot added here makes "Deed" use the key ".", so every such file shares one
                    ' icon.
                    If ext.IndexOf(".") = -1 Then ext = "." + ext
                    ' Icons are cached in MainForm.ImageList1 by extension, so the shell icon is
                    ' fetched only the first time an extension is seen.
                    If Not MainForm.ImageList1.Images.ContainsKey(ext) Then MainForm.ImageList1.Images.Add(ext, welteTix.IconClass.GetSmallIconFromExtension(ext).ToBitmap)

                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = MainForm.ImageList1.Images(ext)
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
                Else
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                End If
            Else
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If

            ' Command cells whose button has an image lose the button's fill and border, so only
            ' the image shows.
            If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
                Dim cell As Telerik.WinControls.UI.GridCommandCellElement = CType(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
                If cell IsNot Nothing AndAlso CType(e.CellElement.Children.Item(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list of PDF paths in selection-grid row order, asks for a target name, merges and
    ''' saves. In cloud mode it also uploads the result. Any exception ends the whole combine with a
    ''' single message.
    ''' </summary>
    Private Sub uxCombineButton_Click(sender As Object, e As EventArgs) Handles uxCombineButton.Click
        NewName = String.Empty
        Try
            Dim validFilename = welteTix.HelperFunctions.ValidFileName(FileNo)

            Dim mergeList As New List(Of String)
            For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxDocsSelected.Rows
                Dim myDoc As Documents = TryCast(row.DataBoundItem, Documents)
                If myDoc IsNot Nothing Then
                    ' A cloud document is downloaded only if its file is not already in Downloads,
                    ' so repeat combines reuse earlier downloads.
                    If Not File.Exists(myDoc.FullName) AndAlso DocsInCloud Then
                        Dim ccData As New welteTix.ccData
                        ccData?.DownloadDocumentFromCloud(ClientNo, FileNo, myDoc.Id, DataPath.ArchivedDocumentsPath + validFilename + "\Downloads\", DataPath.DatabasesPath)
                    End If
                    If File.Exists(myDoc.FullName) Then
                        Dim fileExt As String = IO.Path.GetExtension(myDoc.FullName).ToLower
                        ' Converted PDFs are written beside the source with the extension changed.
                        ' An existing .pdf of the same base name in that folder is kept, and the
                        ' converted one takes the whole name, so "Deed.docx" gives "Deed.docx.pdf".
                        Dim newFileName = IO.Path.ChangeExtension(myDoc.FullName, ".pdf")
                        If File.Exists(newFileName) Then newFileName = myDoc.FullName & ".pdf"
                        ' Extensions not listed in any case are left out of the merge silently,
                        ' and the merge goes on without them.
                        Select Case fileExt
                            Case ".pdf"
                                mergeList.Add(myDoc.FullName)
                            Case ".docx", ".doc", ".rtf", ".txt"
                                ' The text control is created before loading and disposed by the
                                ' Using block after each file, so every conversion starts with an
                                ' empty document.
                                Using tx As New TXTextControl.ServerTextControl
                                    tx.Create()
                                    tx.Clear()
                                    Select Case fileExt
                                        Case ".docx"
                                            tx.Load(myDoc.FullName, TXTextControl.StreamType.WordprocessingML)
                                        Case ".doc"
                                            tx.Load(myDoc.FullName, TXTextControl.StreamType.MSWord)
                                        Case ".rtf"
                                            tx.Load(myDoc.FullName, TXTextControl.StreamType.RichTextFormat)
                                        Case ".txt"
                                            tx.Load(myDoc.FullName, TXTextControl.StreamType.PlainText)
                                    End Select

                                    ' Saved as PDF/A to newFileName. The Save call does not check
                                    ' whether that path already exists.
                                    tx.Save(newFileName, TXTextControl.StreamType.AdobePDFA)
                                    mergeList.Add(newFileName)
                                End Using
                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                                welteTix.HelperFunctions.ConvertImagetoPDF(myDoc.FullName, newFileName)
                                mergeList.Add(newFileName)
                        End Select
                    End If
                End If

            Next

            ' get final name
            Dim saveFileName As String = String.Empty
            Using sfd As SaveFileDialog = New SaveFileDialog
                sfd.Filter = "pdf files (*.pdf)|*.pdf"
                sfd.FilterIndex = 1
                sfd.RestoreDirectory = True
                If DocsInCloud Then
                    sfd.InitialDirectory = DataPath.ArchivedDocumentsPath + validFilename + "\Downloads"
                Else
                    sfd.InitialDirectory = DataPath.ArchivedDocumentsPath + validFilename
                End If

                ' If the dialog is cancelled, the method returns with NewName empty and the form
                ' still open. PDFs converted above stay on disk.
                If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    saveFileName = sfd.FileName
                Else
                    Return
                End If
            End Using


            ' The dialog is shown even when nothing could be converted. In that case no file is
            ' written, and the form stays open.
            If mergeList.Count > 0 Then
                ' Files are merged in mergeList order, so the order set with Up and Down becomes
                ' the page order of the result.
                Dim pdf = Spire.Pdf.PdfDocument.MergeFiles(mergeList.ToArray())
                Try
                    pdf.Save(saveFileName, Global.Spire.Pdf.FileFormat.PDF)
                Finally
                    pdf.Close()
                End Try


                ' Only a file that exists after saving counts as success. Only then is it
                ' uploaded, NewName set and the form closed.
                If Not File.Exists(saveFileName) Then
                    MessageBox.Show("PDF Creation Error.")
                Else
                    If DocsInCloud = True Then
                        Dim ccData As New welteTix.ccData
                        ccData?.UploadDocumentToCloud(ClientNo, FileNo, saveFileName, DataPath.DatabasesPath)
                    End If

                    NewName = saveFileName

                    Me.Close()
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ CombiningPdf")
        End Try
    End Sub

    ''' <summary>
    ''' Takes every selected row out of the selection and clears Opened on the available document
    ''' with the same FullName, which re-enables that row. The removals are collected first, so the
    ''' list is not changed while its rows are being walked.
    ''' </summary>
    Private Sub uxDocsSelected_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsSelected.CommandCellClick
        Dim Remove As New List(Of Documents)
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxDocsSelected.Rows
            If row.IsSelected = True Then
                Dim row2 As Documents = TryCast(row.DataBoundItem, Documents)
                Remove.Add(row2)
                For Each row3 As Telerik.WinControls.UI.GridViewRowInfo In uxDocsAll.Rows
                    Dim row4 As Documents = TryCast(row3.DataBoundItem, Documents)
                    ' Documents are matched by FullName, not by reference, to find the available
                    ' entry whose Opened flag must be cleared.
                    If row4.FullName = row2.FullName Then
                        row4.Opened = String.Empty
                        Exit For
                    End If
                Next
            End If
        Next

        For Each item As Documents In Remove
            _myDocsSelected.Remove(item)
        Next

        uxDocsSelected.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
        uxDocsAll.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' The Add command (and a double click) moves every selected available document to the end of
    ''' the selection; New hooks it up. Opened marks a document
    ''' as taken, so it greys out and is not added twice; removing it from the selection clears it.
    ''' </summary>
    Private Sub uxDocsAll_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs)
        ' Already-selected documents have a non-empty Opened and are skipped, so selecting the
        ' same row again adds nothing.
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxDocsAll.SelectedRows
            Dim doc As Documents = TryCast(row.DataBoundItem, Documents)
            If doc IsNot Nothing AndAlso doc.Opened = String.Empty Then
                doc.Opened = "Selected"
                _myDocsSelected.Add(doc)
            End If
        Next

        uxDocsSelected.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
        uxDocsAll.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
        ' Combining needs at least two documents, so the button is enabled only from two selected
        ' upward.
        uxCombineButton.Enabled = _myDocsSelected.Count > 1
    End Sub

    Private Sub uxDocsAll_CurrentRowChanging(sender As Object, e As Telerik.WinControls.UI.CurrentRowChangingEventArgs) Handles uxDocsAll.CurrentRowChanging
        ' Makes the row being moved to the current row of the available grid.
        uxDocsAll.CurrentRow = e.NewRow
    End Sub

    Private Sub uxDocsSelected_DataBindingComplete(sender As Object, e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles uxDocsSelected.DataBindingComplete
        Console.WriteLine("Complete")

    End Sub

    Private Sub uxDocsSelected_CurrentRowChanged(sender As Object, e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles uxDocsSelected.CurrentRowChanged
        ' Applies the same rule of at least two documents whenever the current row of the
        ' selection grid changes.
        uxCombineButton.Enabled = _myDocsSelected.Count > 1
    End Sub

    ''' <summary>
    ''' The Delete key removes the selected rows in the same way as the selection grid's command
    ''' cell, including clearing Opened on the matching available documents.
    ''' </summary>
    Private Sub uxDocsSelected_KeyDown(sender As Object, e As KeyEventArgs) Handles uxDocsSelected.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim Remove As New List(Of Documents)
            For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxDocsSelected.Rows
                If row.IsSelected = True Then
                    Dim row2 As Documents = TryCast(row.DataBoundItem, Documents)
                    Remove.Add(row2)
                    For Each row3 As Telerik.WinControls.UI.GridViewRowInfo In uxDocsAll.Rows
                        Dim row4 As Documents = TryCast(row3.DataBoundItem, Documents)
                        If row4.FullName = row2.FullName Then
                            row4.Opened = String.Empty
                            Exit For
                        End If
                    Next
                End If
            Next

            For Each item As Documents In Remove
                _myDocsSelected.Remove(item)
            Next

            uxDocsSelected.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
            uxDocsAll.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
        End If

    End Sub

    Private Sub uxDocsAll_Click(sender As Object, e As EventArgs) Handles uxDocsAll.Click

    End Sub

    ''' <summary>
    ''' Moves the first selected document one place later in _myDocsSelected, which is the grid's
    ''' data source, by swapping it with its neighbour. The grid is then rebound and the moved row
    ''' selected at its new index. It does nothing on the last row or when no row is selected.
    ''' </summary>
    Private Sub uxDown_Click(sender As Object, e As EventArgs) Handles uxDown.Click
        If uxDocsSelected.SelectedRows.Count = 0 Then Exit Sub
        If uxDocsSelected.SelectedRows(0).Index = uxDocsSelected.Rows.Count - 1 Then Exit Sub

        ' This is the same list object as _myDocsSelected, so the swap changes the merge order
        ' directly.
        Dim bs As BindingList(Of Documents) = uxDocsSelected.DataSource

        Try
            Dim idx As Integer = uxDocsSelected.SelectedRows(0).Index
            Dim current As Documents = bs.Item(idx)
            Dim nextDoc As Documents = bs.Item(idx + 1)
            bs.Item(idx) = nextDoc
            bs.Item(idx + 1) = current
            uxDocsSelected.DataSource = Nothing
            uxDocsSelected.DataSource = bs
            uxDocsSelected.CurrentRow = Nothing
            uxDocsSelected.Rows(idx + 1).IsSelected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The reverse of uxDown_Click. It swaps the first selected document with the one before it and
    ''' does nothing on the first row. For example, with A, B, C and B selected, the order becomes
    ''' B, A, C and row 0 is selected.
    ''' </summary>
    Private Sub uxUp_Click(sender As Object, e As EventArgs) Handles uxUp.Click
        If uxDocsSelected.SelectedRows.Count = 0 Then Exit Sub
        If uxDocsSelected.SelectedRows(0).Index = 0 Then Exit Sub

        Dim bs As BindingList(Of Documents) = uxDocsSelected.DataSource

        Try
            Dim idx As Integer = uxDocsSelected.SelectedRows(0).Index
            Dim current As Documents = bs.Item(idx)
            Dim nextDoc As Documents = bs.Item(idx - 1)
            bs.Item(idx) = nextDoc
            bs.Item(idx - 1) = current
            uxDocsSelected.DataSource = Nothing
            uxDocsSelected.DataSource = bs
            uxDocsSelected.CurrentRow = Nothing
            uxDocsSelected.Rows(idx - 1).IsSelected = True
        Catch ex As Exception
        End Try
    End Sub
End Class
