' Lists base64-encoded documents from payoffDocuments in a Telerik grid and writes the chosen ones
' to an archive folder built from args. It does this only for three partner names. The caller must
' set args, partnerName, payoffDocuments and docsInCloud before the form loads. Clicking a command
' cell saves one document and opens it, and the download button saves every checked row and
' reports how many were saved. When docsInCloud is True, files go to a Downloads subfolder and
' each one is passed to RadForm1 with creds, clientId and ccMasterId before the code continues.
' Every write path goes through ArchiveFileName.
Imports Telerik.WinControls.UI
Public Class DocumentSelect
    ''' <summary>
    ''' Only args(1) and args(2) are read: args(1), trimmed, names the subfolder and the window
    ''' title. args(2) is joined directly before "ARCHIVE DOCUMENTS\", so it must end with a path
    ''' separator.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public orderId As String = String.Empty
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public partnerName As String = String.Empty
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0


    ''' <summary>
    ''' Bound as the grid's data source; each row's DataBoundItem is a Documentbyte whose docBytes
    ''' holds base64 text, possibly wrapped in double quotes.
    ''' </summary>
    Public payoffDocuments As New List(Of Documentbyte)
    ''' <summary>
    ''' Chooses the Downloads subfolder and the modal RadForm1 step after each file is written.
    ''' </summary>
    Public docsInCloud As Boolean = False

    ''' <summary>
    ''' Joins folder and name, resolves both to full paths, and requires the resolved file to lie
    ''' under the folder. For example, folder "C:\A" with name "..\x.pdf" resolves to "C:\x.pdf",
    ''' which does not start with "C:\A\", so it throws. The unresolved joined string is what gets
    ''' returned.
    ''' </summary>
    Private Shared Function ArchiveFileName(folder As String, documentName As String) As String
        Dim fullname As String = folder & "\" & documentName
        ' The trailing backslash keeps a sibling such as "C:\AB\x" from passing the prefix test
        ' for "C:\A".
        Dim baseDir As String = IO.Path.GetFullPath(folder).TrimEnd("\"c) & "\"
        ' Blank and rooted names are rejected as well. The IOException is caught by the callers'
        ' handlers and shown as a message.
        If String.IsNullOrWhiteSpace(documentName) OrElse IO.Path.IsPathRooted(documentName) OrElse
           Not IO.Path.GetFullPath(fullname).StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException("Invalid document name: " & documentName)
        End If
        Return fullname
    End Function

    Private Sub DocumentSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any other partner name closes the form during Load, before the grid is filled.
        Select Case partnerName
            Case "WFG",
             "GarbeTix",
             "WFGTitleSearch"
                Me.Text = "Services Gateway - Select Documents (" & partnerName & ") - " & args(1).Trim
                Me.Refresh()

                ' Columns come from the designer, not the data. CellFormatting depends on one of
                ' them being named "DocumentName".
                Me.uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
                Me.uxTitleSearchDocumentsGridView.DataSource = payoffDocuments
                ' ChildRows(0) exists only when the list has items, so the first row is made
                ' current only then.
                If Not payoffDocuments Is Nothing AndAlso payoffDocuments.Count > 0 Then
                    Me.uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                End If
                HelperFunctions.ResizeGridColumns(Me.uxTitleSearchDocumentsGridView)
            Case Else
                Me.Close()
        End Select

    End Sub

    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Dim path As String = String.Empty
        ' The wait cursor covers the directory creation, the decoding, the RadForm1 dialog and the
        ' opening of the file.
        Using New WaitCursor
            Try
                ' Rows not bound to a Documentbyte give Nothing and are skipped without a message.
                Dim docObj As Documentbyte = TryCast(e.Row.DataBoundItem, Documentbyte)
                If Not docObj Is Nothing Then

                    If Not docsInCloud Then
                        ' The folder is args(2), then "ARCHIVE DOCUMENTS\", then
                        ' HelperFunctions.ValidFileName applied to the trimmed args(1).
                        path = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)

                        If Not IO.Directory.Exists(path) Then
                            IO.Directory.CreateDirectory(path)
                        End If

                        ' If the folder still does not exist after creation, nothing is written
                        ' and no message is shown.
                        If IO.Directory.Exists(path) Then
                            Dim fullname As String = ArchiveFileName(path, docObj.documentName)
                            Dim base64String As String = docObj.docBytes
                            ' Quote characters are stripped before decoding; any text that is
                            ' still not valid base64 throws and ends in the Catch message.
                            base64String = base64String.Replace("""", String.Empty)

                            ' WriteAllBytes replaces any file of the same name. Process.Start
                            ' opens the file with its associated application.
                            IO.File.WriteAllBytes(fullname, System.Convert.FromBase64String(base64String))
                            Process.Start(fullname)
                        End If

                    Else
                        path = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\Downloads"

                        If Not IO.Directory.Exists(path) Then
                            IO.Directory.CreateDirectory(path)
                        End If

                        If IO.Directory.Exists(path) Then
                            Dim fullname As String = ArchiveFileName(path, docObj.documentName)
                            Dim base64String As String = docObj.docBytes
                            base64String = base64String.Replace("""", String.Empty)

                            IO.File.WriteAllBytes(fullname, System.Convert.FromBase64String(base64String))

                            ' ShowDialog blocks, so the file is opened only after RadForm1 closes.
                            Using frm As New RadForm1
                                frm.creds = creds
                                frm.uploadDocumentFullName = fullname
                                frm.ccMasterId = ccMasterId
                                frm.clientId = clientId
                                frm.ShowDialog()
                            End Using

                            Process.Start(fullname)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any failure, including a rejected name or bad base64, is only shown as a message
                ' box.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Cells(0) is the check column that uxDownload_Click reads to pick rows.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As GridViewRowInfo In uxTitleSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row As GridViewRowInfo In uxTitleSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Each row has its own Try, so one failed document does not stop the rest; count includes only
    ''' documents actually written.
    ''' </summary>
    Private Sub uxDownload_Click(sender As Object, e As EventArgs) Handles uxDownload.Click
        Dim path As String = String.Empty
        Dim count As Integer = 0
        For Each row As GridViewRowInfo In uxTitleSearchDocumentsGridView.Rows
            Dim dataRow As GridViewDataRowInfo = CType(row, GridViewDataRowInfo)
            If dataRow.Cells(0).Value = True Then
                Try
                    Dim docObj As Documentbyte = TryCast(dataRow.DataBoundItem, Documentbyte)
                    If Not docObj Is Nothing Then
                        If Not docsInCloud Then
                            path = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)

                            If Not IO.Directory.Exists(path) Then
                                IO.Directory.CreateDirectory(path)
                            End If

                            If IO.Directory.Exists(path) Then
                                Dim fullname As String = ArchiveFileName(path, docObj.documentName)
                                Dim base64String As String = docObj.docBytes
                                base64String = base64String.Replace("""", String.Empty)

                                IO.File.WriteAllBytes(fullname, System.Convert.FromBase64String(base64String))
                                count += 1
                            End If
                        Else
                            path = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\Downloads"

                            If Not IO.Directory.Exists(path) Then
                                IO.Directory.CreateDirectory(path)
                            End If

                            If IO.Directory.Exists(path) Then
                                Dim fullname As String = ArchiveFileName(path, docObj.documentName)
                                Dim base64String As String = docObj.docBytes
                                base64String = base64String.Replace("""", String.Empty)

                                ' count is raised before RadForm1 opens, so an error inside that
                                ' dialog still leaves the file counted.
                                IO.File.WriteAllBytes(fullname, System.Convert.FromBase64String(base64String))
                                count += 1

                                ' One modal RadForm1 is shown for each checked document, one after
                                ' another.
                                Using frm As New RadForm1
                                    frm.creds = creds
                                    frm.uploadDocumentFullName = fullname
                                    frm.ccMasterId = ccMasterId
                                    frm.clientId = clientId
                                    frm.ShowDialog()
                                End Using
                            End If
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Next

        ' When no rows are checked or every write fails, no summary is shown.
        If count > 0 Then
            MessageBox.Show(count.ToString & " documents have been downloaded.")
        End If
    End Sub


    ''' <summary>
    ''' Cell elements are reused across columns while scrolling, so the Else branch clears the icon
    ''' settings locally to keep other columns from showing a stale image.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.Column.Name = "DocumentName" Then
            ' A name with no extension gives an empty string, which the next line turns into "."
            ' so it still gets a shared icon key.
            Dim ext As String = IO.Path.GetExtension(e.CellElement.Text)
            If ext.IndexOf(".") = -1 Then ext = "." & ext

            ' Icons are cached in ImageList1 by extension, so IconClass is called once for each
            ' distinct extension.
            If Not ImageList1.Images.ContainsKey(ext) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
            End If

            e.CellElement.Image = ImageList1.Images(ext)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If

    End Sub


End Class
