' Replaces one passage of text with another across every .doc, .docx and .rtf file in a chosen
' folder, and optionally in its subfolders. The button click checks that the folder holds files
' and then starts a BackgroundWorker, whose DoWork rebuilds the file list and edits each document
' in one shared ServerTextControl. DoWork fills the results and errors builders, which
' RunWorkerCompleted later writes to the results box. Load presets the find and replace texts and
' takes the starting folder from args.
Imports System.IO
Imports System.ComponentModel
Imports System.Text
Imports Telerik.WinControls.UI
Imports TXTextControl
Public Class frmRONAck
    ''' <summary>
    ''' DoWork runs off the UI thread, while ProgressChanged and RunWorkerCompleted come back on the
    ''' UI thread, where they can touch the form's controls.
    ''' </summary>
    Private WithEvents _UpdateThread As New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}
    ''' <summary>
    ''' Each DoWork run creates this anew, with one path per line for every file that was saved.
    ''' </summary>
    Dim results As StringBuilder
    Dim errors As StringBuilder
    ''' <summary>
    ''' Load reads args(2), so the caller must set at least three elements before the form loads.
    ''' </summary>
    Public args() As String
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If String.IsNullOrEmpty(uxSourceImportPath.Text) Then Exit Sub

        ' Get list of files that match our entry mask
        ' (Include subdirectories if specified)
        Dim fi As List(Of String)
        ' This list only serves as a pre-check, because DoWork builds its own list again with the
        ' same subfolder rule.
        If ckSubDirectories.Checked Then
            fi = Directory.GetFiles(uxSourceImportPath.Text, "*.*", SearchOption.AllDirectories).ToList
        Else
            fi = Directory.GetFiles(uxSourceImportPath.Text).ToList()

        End If

        ' The count covers files of any extension, so a folder with no documents in it still
        ' starts the worker.
        If fi.Count = 0 Then
            MsgBox("No files found in this directory")
            Exit Sub
        End If

        ' Show UI status
        RadProgressBar1.Visible = True

        ' Process
        If _UpdateThread.IsBusy Then Exit Sub
        ' A second click while a run is in progress starts nothing new.
        _UpdateThread.RunWorkerAsync()
    End Sub
    Private Sub _UpdateThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _UpdateThread.DoWork
        ' Get list of files that match our entry mask
        ' (Include subdirectories if specified)
        Dim dirInfo As New DirectoryInfo(uxSourceImportPath.Text)
        Dim fi As List(Of FileInfo)
        If ckSubDirectories.Checked Then
            fi = dirInfo.GetFiles("*.*", SearchOption.AllDirectories).ToList()
        Else
            fi = dirInfo.GetFiles().ToList()
        End If

        ' Loop thru each file
        Try
            results = New StringBuilder
            errors = New StringBuilder


            Dim fileUpdated As Boolean = False
            Dim fileLoadSettings As LoadSettings
            Dim fileSaveSettings As SaveSettings

            ' For example, with 3 files each step adds 33.33… percent, and after the third file
            ' CInt rounds 99.99… to 100.
            Dim pctComplete As Decimal = 100 / fi.Count

            Dim i As Integer = 0
            Using tx As ServerTextControl = New ServerTextControl()

                ' Create must come before any other use, and the one instance is then cleared and
                ' reused for every file.
                tx.Create()
                tx.Clear()

                Dim imagePath As String = String.Empty


                For Each f As FileInfo In fi
                    Try
                        ' Open this file for editing
                        fileUpdated = False
                        tx.Clear()
                        fileLoadSettings = New LoadSettings()
                        ' Other extensions load nothing, so the search runs on an empty control
                        ' and finds no match. Such a file is not saved but still counts toward
                        ' progress.
                        Select Case f.Extension.ToUpper
                            Case ".DOC"
                                tx.Load(f.FullName, StreamType.MSWord, fileLoadSettings)
                            Case ".DOCX"
                                tx.Load(f.FullName, StreamType.WordprocessingML, fileLoadSettings)
                            Case ".RTF"
                                tx.Load(f.FullName, StreamType.RichTextFormat, fileLoadSettings)
                        End Select

                        ' The page layout read at load is also copied into the save settings, so
                        ' saved files keep their margins and size.
                        tx.PageMargins = fileLoadSettings.PageMargins
                        tx.PageSize = fileLoadSettings.PageSize

                        ' Update fields with the given text
                        While tx.Find(txtFindText.Text) <> -1
                            ' The loop only ends when no match is left, so the replacement text
                            ' must not contain the find text. The defaults set in Load meet this
                            ' rule.
                            tx.Find(txtFindText.Text, tx.Selection.Start, FindOptions.NoMessageBox)
                            tx.Selection.Text = txtReplaceText.Text
                            fileUpdated = True
                        End While

                        If fileUpdated = True Then
                            ' Save file
                            fileSaveSettings = New SaveSettings()
                            fileSaveSettings.PageMargins = fileLoadSettings.PageMargins
                            fileSaveSettings.PageSize = fileLoadSettings.PageSize
                            Select Case f.Extension.ToUpper
                                Case ".DOC"
                                    tx.Save(f.FullName, StreamType.MSWord, fileSaveSettings)
                                Case ".DOCX"
                                    tx.Save(f.FullName, StreamType.WordprocessingML, fileSaveSettings)
                                Case ".RTF"
                                    tx.Save(f.FullName, StreamType.RichTextFormat, fileSaveSettings)
                            End Select

                            ' Removing the source folder gives a relative path, so "C:\Docs\" plus
                            ' "sub\a.docx" is listed as "sub\a.docx".
                            results.Append(f.FullName.Replace(uxSourceImportPath.Text, "")).Append(Environment.NewLine)
                        End If
                    Catch ex As Exception
                        ' A failing file is logged and the loop moves on to the next one.
                        errors.Append("Error: " & f.FullName.Replace(uxSourceImportPath.Text, "") & "-" & ex.Message).Append(Environment.NewLine)
                    End Try


                    i += 1
                    ' Progress advances for every file, whether it was changed, left unchanged or
                    ' failed.
                    _UpdateThread.ReportProgress(CInt(i * pctComplete))
                Next

            End Using

        Catch ex As Exception
            ' This catches failures outside the per-file handler, such as when the control is
            ' created, and it ends the run.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub _UpdateThread_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles _UpdateThread.ProgressChanged
        RadProgressBar1.Value1 = e.ProgressPercentage
    End Sub

    Private Sub _UpdateThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _UpdateThread.RunWorkerCompleted
        ' An empty builder means that no file was saved.
        If String.IsNullOrEmpty(results.ToString) Then results.Append("No files found with matching text")
        txtResults.Text = "Updated Documents: " & Environment.NewLine & results.ToString
        txtResults.Text &= Environment.NewLine & Environment.NewLine & errors.ToString
        RadProgressBar1.Visible = False
    End Sub
    Private Sub uxSourceImportPath_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxSourceImportPath.PopupOpening
        ' Cancelling the control's own popup lets a folder dialog take its place.
        e.Cancel = True


        ' Provide folder selection dialog
        Dim fBrowse As New System.Windows.Forms.FolderBrowserDialog()
        fBrowse.Description = "Select Import Path"
        fBrowse.SelectedPath = String.Empty
        If String.IsNullOrEmpty(uxSourceImportPath.Text) = False Then fBrowse.SelectedPath = uxSourceImportPath.Text

        fBrowse.ShowNewFolderButton = True
        If fBrowse.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then uxSourceImportPath.Text = PathAddBackslash(fBrowse.SelectedPath)


    End Sub

    ''' <summary>
    ''' Trims the path and appends a separator if none ends it, using the alternate one when the
    ''' path already contains it: "C:\Docs" becomes "C:\Docs\" and "C:/Docs" becomes "C:/Docs/".
    ''' </summary>
    Private Function PathAddBackslash(ByVal pathName As String) As String
        Dim dirSepC As String = [IO].Path.DirectorySeparatorChar.ToString()
        Dim dirSepAltC As String = [IO].Path.AltDirectorySeparatorChar.ToString()

        pathName = pathName.Trim()

        If pathName.EndsWith(dirSepC) OrElse pathName.EndsWith(dirSepAltC) Then
            Return pathName
        End If

        If pathName.Contains(dirSepAltC) Then
            Return pathName & dirSepAltC
        End If

        Return pathName & dirSepC

    End Function

    Private Sub frmRONAck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ckSubDirectories.Checked = True
        txtFindText.Text = "The foregoing instrument was acknowledged before me this "
        txtReplaceText.Text = "The foregoing instrument was acknowledged before me by means of [ ] physical presence or [ ] online notarization, this "


        ' Every case-sensitive "DATA\" in the third argument becomes "DOCUMENTS\", so
        ' "C:\App\DATA\" turns into "C:\App\DOCUMENTS\".
        uxSourceImportPath.Text = args(2).Replace("DATA\", "DOCUMENTS\")
    End Sub
End Class
