' Lets the user pick a source folder, lists its supported document files in a grid, and copies the
' selected documents into an "ARCHIVE DOCUMENTS" subfolder for each file number entered, under the
' databases path. Choosing a folder through the path control fills the grid via
' LoadSourceDocuments. The move button then combines the grid selection with the newline-separated
' file numbers. The public fields, above all dataPaths, must be assigned before a move is run.
' When docsInCloud is set, each archived copy goes through a cloud upload dialog and is then
' deleted locally.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports welteTix
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Public Class frmMoveDocs
  Public clientID As Integer = 0
  Public clientNo As String = String.Empty
  ''' <summary>
  ''' When True, each archived copy is handed to UploadDocumentToCloud and then removed from the
  ''' archive folder.
  ''' </summary>
  Public docsInCloud As Boolean = False
  Public dataPaths As welteTix.DataPaths = Nothing
  Public dbEngine As New DbRoutines
  Public creds As New welteTix.Models.Credentials.LinkCredentials

  Private Sub uxSourceImportPath_PopupOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uxSourceImportPath.PopupOpening
    ' Cancelling the control's own popup lets the folder dialog take its place.
    e.Cancel = True
    Dim fileDialog As New FolderBrowserDialog
    fileDialog.Description = "Select Import Path"
    fileDialog.SelectedPath = String.Empty
    fileDialog.ShowNewFolderButton = True
    If fileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
      ' The trailing separator matters because LoadSourceDocuments builds each fullName by plain
      ' concatenation of this text and the file name.
      uxSourceImportPath.Text = PathAddBackslash(fileDialog.SelectedPath)
      LoadSourceDocuments()
    End If
  End Sub

  Private Sub btnMoveDocs_Click(sender As Object, e As EventArgs) Handles btnMoveDocs.Click
    If rgDocuments.SelectedRows.Count = 0 Then
      MsgBox("Please select Document(s) to move")
      Exit Sub
    End If
    If String.IsNullOrEmpty(txtFileNumbers.Text) Then
      MsgBox("Please enter File Number(s) to move to")
      Exit Sub
    End If

    Dim selectedDocs As New List(Of welteTix.Documents)
    For Each selectedDoc In rgDocuments.SelectedRows
      selectedDocs.Add(selectedDoc.DataBoundItem)
    Next
    ' One file number per line; blank lines are dropped, so "A1", "", "B2" gives two targets.
    Dim fileNos = txtFileNumbers.Text.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).ToList()

    Dim errorString As New StringBuilder
    Dim db As New welteTix.CcMasterDAL(dataPaths.DatabasesPath, dbEngine)
    For Each hardCopyFileFolderNo In fileNos
      Dim record = db.GetRecord(hardCopyFileFolderNo)
      ' Unknown file numbers are skipped and reported together after all others are processed,
      ' rather than stopping the move.
      If record Is Nothing Then
        errorString.Append("File does not exist: " & hardCopyFileFolderNo) _
          .Append(Environment.NewLine)
      Else
        Dim ccMasterId = 0L
        Using cf As New TelteNexClient
          ' This id is only used for the cloud upload, which UploadDocumentToCloud skips when it
          ' is 0.
          ccMasterId = cf.GetCCMasterIdByClientIdAndFileNo(clientID, hardCopyFileFolderNo)

        End Using
        If Not Directory.Exists(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo) Then
          Directory.CreateDirectory(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo)
        End If
        For Each selectedDoc In selectedDocs
          If Directory.Exists(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo) Then
            ' File.Copy without an overwrite flag throws if the target exists, so a same-named
            ' earlier copy is deleted first.
            If IO.File.Exists(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo & "\" & selectedDoc.name) Then
              IO.File.Delete(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo & "\" & selectedDoc.name)
            End If
            IO.File.Copy(selectedDoc.fullName, dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo & "\" & selectedDoc.name)
            If docsInCloud Then
              UploadDocumentToCloud(ccMasterId, dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo & "\" & selectedDoc.name, dataPaths.DatabasesPath)
              ' The archive copy is deleted once UploadDocumentToCloud returns.
              IO.File.Delete(dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & hardCopyFileFolderNo & "\" & selectedDoc.name)
            End If
          End If

        Next
      End If
    Next
    If Not String.IsNullOrEmpty(errorString.ToString()) Then
      MsgBox("Errors: " & Environment.NewLine & errorString.ToString(), MsgBoxStyle.Critical, Me.Text)
    Else
      MsgBox("Documents Moved Successfully", MsgBoxStyle.Information, Me.Text)
    End If
  End Sub

  Private Sub UploadDocumentToCloud(ccMasterID As Long, docName As String, dataPath As String)

    Try
      ' Both ids must be nonzero; otherwise no dialog is shown and the call does nothing.
      If clientID <> 0 AndAlso ccMasterID <> 0 Then
        Using cloudUploadForm As New welteTix.RadForm1
          cloudUploadForm.creds = creds
          cloudUploadForm.uploadDocumentFullName = docName
          cloudUploadForm.ccMasterId = ccMasterID
          cloudUploadForm.clientId = clientID
          cloudUploadForm.ShowDialog()
        End Using
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Trims the path and ends it with a separator, matching the style already in it: "C:/scans"
  ''' becomes "C:/scans/", while "C:\scans" becomes "C:\scans\". A path already ending in either
  ''' separator is returned unchanged.
  ''' </summary>
  Private Function PathAddBackslash(ByVal pathName As String) As String
    ' Requires Imports System.IO
    Dim result As String
    Dim sDirectorySeparatorChar As String = Path.DirectorySeparatorChar
    Dim sAltDirectorySeparatorChar As String = Path.AltDirectorySeparatorChar

    pathName = pathName.Trim
    If pathName.EndsWith(sDirectorySeparatorChar) OrElse pathName.EndsWith(sAltDirectorySeparatorChar) Then
      result = pathName
    ElseIf pathName.Contains(sAltDirectorySeparatorChar) Then
      result = pathName & sAltDirectorySeparatorChar
    Else
      result = pathName & sDirectorySeparatorChar
    End If
    Return result

  End Function

  Public Sub LoadSourceDocuments()
    Dim docList As New List(Of welteTix.Documents)
    Dim imageFile As welteTix.Documents
    Try
      Dim importPath As String = uxSourceImportPath.Text
      If importPath <> String.Empty Then
        If Directory.Exists(importPath) Then
          Dim directoryInfo As DirectoryInfo = New DirectoryInfo(importPath)
          Dim documents As FileInfo() = directoryInfo.GetFiles("*.*")
          If documents.Count() <> 0 Then
            For Each file In documents
              ' Upper-casing the extension makes the match case-insensitive; files with other
              ' extensions are left out of the list.
              Select Case Path.GetExtension(file.FullName).ToUpper
                Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2",
                     ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML", ".EML", ".MSG"
                  imageFile = New welteTix.Documents
                  imageFile.name = file.Name
                  imageFile.displayText = file.Name
                  ' Relies on importPath ending with a separator, which PathAddBackslash ensures
                  ' when the folder comes from the dialog.
                  imageFile.fullName = importPath & imageFile.name
                  imageFile.createDate = file.CreationTime
                  imageFile.modifiedDate = file.LastWriteTime
                  imageFile.id = 0
                  imageFile.fileSize = file.Length
                  docList.Add(imageFile)
              End Select

            Next
          End If
        End If
      End If
      ' Runs even when the path is empty or missing, so the grid is rebound to an empty list in
      ' that case.
      rgDocuments.DataSource = Nothing
      rgDocuments.DataSource = docList
      If docList.Count > 0 Then rgDocuments.ChildRows(0).IsCurrent = True
      ' After the first row is made current, the current row is cleared, so no row starts out
      ' current.
      rgDocuments.CurrentRow = Nothing
      rgDocuments.TableElement.Update(GridUINotifyAction.DataSourceChanged)

    Catch ex As Exception
      MessageBox.Show(Me, ex.Message, "LoadSourceDocuments")
    End Try
  End Sub

  Private Sub txtFileNumbers_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFileNumbers.KeyPress
    ' Typed characters are upper-cased, so file numbers entered by keyboard reach GetRecord in
    ' upper case.
    e.KeyChar = Char.ToUpper(e.KeyChar)
  End Sub
End Class
