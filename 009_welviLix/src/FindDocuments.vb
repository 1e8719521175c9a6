' Searches archived documents for files returned by a web API for the entered order date,
' underwriter code and client. The Find button starts a background worker. The worker gets the
' file numbers and search strings, picks documents in each file's archive folder whose names
' contain the entered text, and loads each into a server-side text control. A document is kept if
' its text contains any of the search strings. Matches and per-file errors collect in form fields,
' which the completion handler shows and binds to the grid. The grid can then be exported to an
' xlsx workbook.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports welteTix
Imports Newtonsoft.Json
Imports Telerik.WinControls.Export
Imports TXTextControl
Public Class FindDocuments
    Public dataPaths As DataPaths = Nothing
    Public dbEngine As DbRoutines
    Public clientiD As Integer
    ''' <summary>
    ''' Filled by the worker and read by the completion handler once the worker has finished.
    ''' </summary>
    Dim finalresult As New List(Of Result)
    Private WithEvents _UpdateThread As BackgroundWorker = New BackgroundWorker
    ''' <summary>
    ''' Created anew at the start of each worker run and read after it completes.
    ''' </summary>
    Dim errors As StringBuilder

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        ' Ignores clicks while a scan runs, so the result list is not swapped out during a search.
        If _UpdateThread.IsBusy Then Return
        If String.IsNullOrWhiteSpace(uxDocName.Text) Then
            MsgBox("Please enter part of document name to find")
            Return

        End If
        finalresult = New List(Of Result)
        waitingbar.Visible = True
        waitingbar.StartWaiting()
        _UpdateThread.RunWorkerAsync()

    End Sub
    Private Sub _UpdateThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _UpdateThread.DoWork
        Dim paramsList = New With {.orderMadeDate = uxOrderDate.Text, .UWCode = txtUWCode.Text, .ClientID = clientiD}
        ' The API call sends the order date, underwriter code and client id as JSON, and the reply
        ' lists file numbers, each with its search strings.
        Dim result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "CCData/GetFilesByUnderwriter", JsonConvert.SerializeObject(paramsList))
        Dim response = JsonConvert.DeserializeObject(Of FilesByUnderwriterResponse)(result)
        errors = New StringBuilder
        If Not response.success Then
            MsgBox(response.ErrorMessage)
            Exit Sub
        End If
        Using tx = New ServerTextControl
            Dim lsets As TXTextControl.LoadSettings
            tx.Create()
            tx.Clear()
            Dim TempFolderPath As String = String.Empty
            For Each fileitem In response.files
                Dim folderName = HelperFunctions.ValidFileName(fileitem.fileNo)
                Dim searchDirectory = New DirectoryInfo(dataPaths.ArchivedDocumentsPath & folderName & "\")
                If Not searchDirectory.Exists Then Continue For
                ' The name match ignores case and surrounding spaces in the entered text, so
                ' "lease" matches "SignedLease.docx".
                Dim TempFiles = searchDirectory.GetFiles().ToList.Where(Function(i) i.Name.ToLower.Contains(uxDocName.Text.Trim.ToLower)).ToList
                For Each file In TempFiles
                    Try
                        ' Clearing first stops an extension outside the three cases from being
                        ' searched against the previous document's text.
                        tx.Clear()
                        lsets = New LoadSettings
                        Select Case file.Extension.ToUpper
                            Case ".DOC"
                                tx.Load(file.FullName, StreamType.MSWord, lsets)
                            Case ".DOCX"
                                tx.Load(file.FullName, StreamType.WordprocessingML, lsets)
                            Case ".RTF"
                                tx.Load(file.FullName, StreamType.RichTextFormat, lsets)
                        End Select
                        tx.PageMargins = lsets.PageMargins
                        tx.PageSize = lsets.PageSize
                        ' Search terms are separated by "~". Empty tokens, as in "abc~~def", are
                        ' skipped. The first term found adds the document once and ends the loop.
                        Dim l = fileitem.FindString.Split(CChar("~")).ToList
                        For Each w In l
                            If Not String.IsNullOrEmpty(w) Then
                                If tx.Find(w) <> -1 Then
                                    finalresult.Add(New Result(fileitem.fileNo, file.FullName))
                                    Exit For
                                End If
                            End If
                        Next
                    Catch ex As Exception
                        ' A failure is recorded with its file number and the scan moves on to the
                        ' next document.
                        errors.Append("Error: " & fileitem.fileNo & "-" & ex.Message).Append(Environment.NewLine)
                    End Try
                Next
            Next
        End Using

    End Sub

    Private Sub _UpdateThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _UpdateThread.RunWorkerCompleted
        ' An exception that escaped the worker takes precedence over the collected per-file
        ' errors. The grid is rebound either way.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
        ElseIf Not String.IsNullOrEmpty(errors.ToString()) Then
            MsgBox(errors.ToString())
        End If
        rgFiles.DataSource = Nothing
        rgFiles.DataSource = finalresult
        waitingbar.Visible = False
        waitingbar.StopWaiting()

    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim sfd As New SaveFileDialog
        sfd.FileName = "filesList"
        sfd.Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"

        If sfd.ShowDialog() = DialogResult.OK Then
            Dim renderer = New SpreadExportRenderer()
            Dim _spreadExport As New GridViewSpreadExport(rgFiles)
            _spreadExport.ExportHierarchy = True
            _spreadExport.FreezeHeaderRow = True
            _spreadExport.FreezePinnedColumns = True
            _spreadExport.FreezePinnedRows = True
            _spreadExport.ExportVisualSettings = True
            ' Allows up to the xlsx sheet maximum of 1048576 rows.
            _spreadExport.SheetMaxRows = Telerik.WinControls.UI.Export.ExcelMaxRows._1048576
            _spreadExport.ExportFormat = SpreadExportFormat.Xlsx
            ' An existing file at the chosen path is overwritten.
            _spreadExport.FileExportMode = FileExportMode.CreateOrOverrideFile
            _spreadExport.RunExport(sfd.FileName, renderer)
            Process.Start(sfd.FileName)

        End If

    End Sub
End Class
