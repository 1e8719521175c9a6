' Builds the lists behind the panel's two grids. LoadDocuments fills _myDocs with viewable files,
' and LoadEmails fills _myEmails with .EML and .MSG messages; each reads either the local archive
' folder or the cloud store, depending on _docsInCloud. Both methods clear their list, rebuild it,
' rebind the grid to the same list instance and refresh a count label, and any failure is shown in
' a message box instead of being thrown. In cloud mode, documents come from TelteNexClient, while
' emails come from the Docs.dat listing and are downloaded into a Downloads subfolder before being
' parsed. The page-changing handler keeps the tab fonts in step with the selection, and the focus
' handler triggers the first document load.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports Spire.Pdf
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Newtonsoft

Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports DTI.ImageMan.Twain
Imports DTI.ImageMan.Windows.Forms
Imports TXTextControl
Imports Telerik.WinControls.UI
Imports welteTix
Imports dalreZa

Imports Microsoft.Win32
Imports System.Security.Policy
Imports IxmeFen
Imports welteTix.ccLink
Imports File = System.IO.File
Imports Microsoft.WindowsAzure.Storage

Partial Public Class DocsPanelControl
    Inherits UserControl

#Region "Member Variables"
    ''' <summary>
    ''' Holds the font most recently created for each page's tab item by the page-changing handler,
    ''' so that font can be disposed when it is replaced.
    ''' </summary>
    Private ReadOnly _pageItemFonts As New Dictionary(Of RadPageViewPage, Font)


#End Region

#Region "Methods"
    ''' <summary>
    ''' Rebuilds _myDocs and rebinds uxDocsGrid, keeping only the extensions listed in the Select
    ''' Case. .EML and .MSG files therefore never appear here and are left to LoadEmails.
    ''' </summary>
    Public Sub LoadDocuments()
        ' The list is cleared before anything else, so each call starts empty; entries added
        ' before a failure stay in the list.
        _myDocs.Clear()
        Try
            ' The archive subfolder name comes from _fileNo passed through
            ' HelperFunctions.ValidFileName. ArchivedDocumentsPath is concatenated directly, so it
            ' has to end with a path separator.
            Dim fileNumber As String = HelperFunctions.ValidFileName(_fileNo)

            If _docsInCloud = False Then

                Dim archiveFolder As String = _dataPaths.ArchivedDocumentsPath & fileNumber


                ' A missing archive folder is not an error: the list stays empty and the label
                ' reads "0 Total Documents".
                If Directory.Exists(archiveFolder) Then
                    Dim di As DirectoryInfo = New DirectoryInfo(archiveFolder)
                    ' Only files directly in the folder are listed; subfolders such as Downloads
                    ' are not searched.
                    Dim archiveFiles As FileInfo() = di.GetFiles("*.*")

                    If archiveFiles.Count <> 0 Then

                        For Each archiveFile As FileInfo In archiveFiles
                            ' The extension is upper-cased so the match ignores case. For example,
                            ' "scan.Pdf" gives ".PDF" and is kept, while a file with no extension
                            ' gives "" and is skipped.
                            Dim extension As String = Path.GetExtension(archiveFile.FullName).ToUpper()
                            Select Case extension
                                Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2",
                                     ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML",
                                     ".MP4", ".MPEG", ".WMV"
                                    Dim doc As New Documents()
                                    doc.Name = archiveFile.Name
                                    doc.DisplayText = archiveFile.Name
                                    doc.FullName = archiveFolder & "\" & doc.Name
                                    doc.CreateDate = archiveFile.CreationTime
                                    doc.ModifiedDate = archiveFile.LastWriteTime
                                    ' Local entries have no database id, so Id is 0; cloud entries
                                    ' carry the DocumentID instead.
                                    doc.Id = 0
                                    doc.Opened = String.Empty
                                    doc.FileSize = archiveFile.Length
                                    _myDocs.Add(doc)
                            End Select
                        Next
                    End If
                End If
            Else
                Dim data As New ccData()
                ' When no Docs.dat exists in the archive folder, the archived documents are
                ' uploaded through HelperFunctions.UploadArchivedDocuments before the cloud list
                ' is read.
                data.GetUploadDocumentsList(_clientNo, _fileNo, _dataPaths.DatabasesPath)
                If File.Exists(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Docs.dat") = False Then
                    HelperFunctions.UploadArchivedDocuments(_clientNo, _clientId, _ccMasterId, _fileNo, _dataPaths.DatabasesPath)
                End If
                Dim cloudDocs As New List(Of tblDocument)
                Using db As New TelteNexClient
                    ' The cloud list is read by _ccMasterId and _clientId. ToList materialises it
                    ' before the client is disposed at End Using.
                    cloudDocs = db.GetDocumentsByCCMasterID(_ccMasterId, _clientId, String.Empty).ToList()
                End Using

                For Each cloudDoc In cloudDocs
                    Dim docCloud As New Documents()
                    docCloud.Name = cloudDoc.DocumentName
                    docCloud.DisplayText = cloudDoc.DocumentName
                    docCloud.Id = cloudDoc.DocumentID
                    docCloud.CreateDate = cloudDoc.CreatedDateTime
                    docCloud.FileSize = cloudDoc.FileSize
                    docCloud.CreatedBy = cloudDoc.CreatedBy
                    ' A document that was never modified has no ModifiedDateTime, so its creation
                    ' time is shown in its place.
                    If cloudDoc.ModifiedDateTime Is Nothing Then
                        docCloud.ModifiedDate = cloudDoc.CreatedDateTime
                    Else
                        docCloud.ModifiedDate = cloudDoc.ModifiedDateTime
                    End If

                    ' FullName points into the local Downloads subfolder. Nothing is downloaded
                    ' here, so that file may not exist yet when the entry is listed.
                    docCloud.FullName = _dataPaths.ArchivedDocumentsPath & fileNumber & "\Downloads\" & docCloud.Name
                    docCloud.Opened = String.Empty

                    Dim extension As String = Path.GetExtension(cloudDoc.DocumentName).ToUpper()
                    ' This is the same extension filter as the local branch, applied after the
                    ' entry is built, so unsupported names are dropped.
                    Select Case extension
                        Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2",
                             ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML",
                             ".MP4", ".MPEG", ".WMV"
                            _myDocs.Add(docCloud)
                    End Select
                Next

            End If

            ' Setting DataSource to Nothing first makes the grid drop its binding, so assigning
            ' the same _myDocs instance again makes it re-read the list.
            uxDocsGrid.DataSource = Nothing
            uxDocsGrid.DataSource = _myDocs

            ' ChildRows(0) only exists when at least one row was bound, hence the count check.
            If _myDocs.Count > 0 Then
                uxDocsGrid.ChildRows(0).IsCurrent = True
            End If


            uxDocsGrid.CurrentRow = Nothing
            uxDocsGrid.TableElement.Update(GridUINotifyAction.DataChanged)
            ' For example, three kept files give "3 Total Documents".
            uxDocumentCount.Text = _myDocs.Count().ToString() + " Total Documents"
        Catch ex As Exception
            ' Any exception, such as an unreadable folder or a failed cloud call, is shown with
            ' the method name as the caption and is not rethrown.
            MessageBox.Show(Me, ex.Message, "LoadDocuments")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds _myEmails from .EML and .MSG files. DisplayText becomes the first recipient plus
    ''' the subject, and the creation date is replaced by a date read from the message itself.
    ''' </summary>
    Public Sub LoadEmails()
        _myEmails.Clear()
        Try
            Dim fileNumber As String = HelperFunctions.ValidFileName(_fileNo)

            If _docsInCloud = False Then
                ' Notes are only filled by the cloud branch, so the column is hidden for local
                ' archives.
                uxEmailsGrid.Columns("Notes").IsVisible = False

                Dim archiveFolder As String = _dataPaths.ArchivedDocumentsPath & fileNumber


                If Directory.Exists(archiveFolder) Then
                    Dim di As DirectoryInfo = New DirectoryInfo(archiveFolder)
                    Dim archiveFiles As FileInfo() = di.GetFiles("*.*")


                    If archiveFiles.Count <> 0 Then

                        For Each archiveFile As FileInfo In archiveFiles
                            Dim extension As String = Path.GetExtension(archiveFile.FullName).ToUpper()
                            If extension = ".EML" OrElse extension = ".MSG" Then
                                Dim doc As New Documents()
                                doc.Name = archiveFile.Name
                                doc.DisplayText = doc.Name
                                doc.FullName = archiveFolder & "\" & doc.Name
                                doc.CreateDate = archiveFile.CreationTime
                                doc.ModifiedDate = archiveFile.LastWriteTime
                                doc.Id = 0
                                doc.Opened = String.Empty

                                ' .EML files are parsed directly into a MailMessage, while .MSG
                                ' files go through MsgConvert first; both paths then read the
                                ' recipient, subject and date the same way.
                                If Path.GetExtension(doc.Name).ToUpper = ".EML" Then
                                    Dim mm As New MailBee.Mime.MailMessage
                                    mm.LoadMessage(doc.FullName)

                                    Dim toAddress As String = ""
                                    ' Only the first To address is shown. A message with no
                                    ' recipients and subject "Invoice" gets the text "to:  -
                                    ' Invoice".
                                    If mm.To IsNot Nothing AndAlso mm.To.Count > 0 Then
                                        toAddress = mm.To.Item(0).Email
                                    End If


                                    doc.DisplayText = "to: " & toAddress & " - " & mm.Subject
                                    doc.Opened = String.Empty
                                    ' DateSent from the message replaces the file creation time
                                    ' set above.
                                    doc.CreateDate = mm.DateSent
                                    _myEmails.Add(doc)
                                Else
                                    Dim converter As New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                    Dim mm As MailBee.Mime.MailMessage = converter.MsgToMailMessage(doc.FullName)
                                    Dim toAddress As String = ""
                                    If mm.To IsNot Nothing AndAlso mm.To.Count > 0 Then
                                        toAddress = mm.To.Item(0).Email
                                    End If


                                    doc.DisplayText = "to: " & toAddress & " - " & mm.Subject
                                    doc.Opened = String.Empty
                                    doc.CreateDate = mm.DateSent

                                    _myEmails.Add(doc)

                                End If

                            End If
                        Next

                    End If
                End If
            Else
                Dim data As New ccData()
                ' This branch never uploads and only lists what Docs.dat names. When Docs.dat is
                ' absent, the email grid stays empty.
                data.GetUploadDocumentsList(_clientNo, _fileNo, _dataPaths.DatabasesPath)


                If File.Exists(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Docs.dat") Then
                    ' Docs.dat is read as comma-separated rows, one row per cloud document.
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Docs.dat")
                        MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(",")
                        Dim currentRow As String()
                        While Not MyReader.EndOfData

                            ' The Try wraps each row, so a bad row shows a message box and the
                            ' loop goes on with the next row.
                            Try
                                currentRow = MyReader.ReadFields()
                                Dim currentField As String
                                Dim cloudDoc As New Documents
                                Dim columnNum As Integer = 0
                                For Each currentField In currentRow
                                    columnNum += 1
                                    ' Fields map by position: 1 is the name, 2 the id, 3 the
                                    ' creation date and 4 the file size; further fields are
                                    ' ignored, and missing ones leave the defaults. For example,
                                    ' "memo.msg,42,,1024" gives Name memo.msg, Id 42, no
                                    ' CreateDate and FileSize 1024.
                                    Select Case columnNum

                                        Case 1
                                            cloudDoc.Name = currentField

                                        Case 2
                                            ' Id and FileSize are assigned from strings, so a
                                            ' non-numeric value throws and the row-level Catch
                                            ' skips that row.
                                            cloudDoc.Id = currentField
                                        Case 3
                                            ' Continue For moves to the next field, not the next
                                            ' row. Because columnNum was already incremented,
                                            ' column 4 is still read; likewise, an empty size in
                                            ' column 4 is read as 0.
                                            If currentField = String.Empty Then Continue For
                                            cloudDoc.CreateDate = DateTime.Parse(currentField)

                                        Case 4
                                            If currentField = String.Empty Then currentField = "0"
                                            cloudDoc.FileSize = currentField

                                    End Select
                                Next

                                ' The Downloads folder is created on demand so the download below
                                ' has a target.
                                If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Downloads") Then
                                    Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Downloads")
                                End If

                                If Directory.Exists(_dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Downloads") = True Then
                                    cloudDoc.FullName = _dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Downloads" & "\" & cloudDoc.Name
                                    Dim extension As String = Path.GetExtension(cloudDoc.Name).ToUpper()
                                    ' Rows with other extensions are parsed but produce no entry.
                                    If extension = ".EML" OrElse extension = ".MSG" Then
                                        Console.WriteLine(cloudDoc.FullName)
                                        ' A message already in Downloads is reused, so only
                                        ' missing files are fetched from the cloud.
                                        If data IsNot Nothing AndAlso IO.File.Exists(cloudDoc.FullName) = False Then
                                            data.DownloadDocumentFromCloud(_clientNo, _fileNo, cloudDoc.Id, _dataPaths.ArchivedDocumentsPath & fileNumber & "\" & "Downloads\", _dataPaths.DatabasesPath)
                                        End If

                                        ' If the download did not produce the file, the row is
                                        ' skipped without any message.
                                        If File.Exists(cloudDoc.FullName) Then

                                            If Path.GetExtension(cloudDoc.Name).ToUpper = ".EML" Then
                                                Dim mm As New MailBee.Mime.MailMessage
                                                mm.LoadMessage(cloudDoc.FullName)

                                                If mm.To.Count > 0 Then
                                                    cloudDoc.DisplayText = "to: " & mm.To.Item(0).Email & " - " & mm.Subject
                                                Else
                                                    cloudDoc.DisplayText = "to:  - " & mm.Subject
                                                End If

                                                ' This branch takes the message's Date, whereas the
                                                ' local branch uses DateSent.
                                                cloudDoc.CreateDate = mm.Date
                                                cloudDoc.Opened = String.Empty


                                                ' A client is opened per message to copy
                                                ' DocumentNameAfterRenaming into Notes; when no
                                                ' record is found, Notes keeps its default.
                                                Using db As New TelteNexClient
                                                    Dim DocInfo As tblDocument = db.GetDocumentByDocID(cloudDoc.Id, _clientId)

                                                    If DocInfo IsNot Nothing Then
                                                        cloudDoc.Notes = DocInfo.DocumentNameAfterRenaming
                                                    End If
                                                End Using


                                                _myEmails.Add(cloudDoc)
                                            Else
                                                Dim converter As New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                                Dim mm As MailBee.Mime.MailMessage = converter.MsgToMailMessage(cloudDoc.FullName)
                                                If mm.To.Count > 0 Then
                                                    cloudDoc.DisplayText = "to: " & mm.To.Item(0).Email & " - " & mm.Subject
                                                Else
                                                    cloudDoc.DisplayText = "to:  - " & mm.Subject
                                                End If
                                                cloudDoc.CreateDate = mm.Date
                                                cloudDoc.Opened = String.Empty


                                                Using db As New TelteNexClient
                                                    Dim DocInfo As tblDocument = db.GetDocumentByDocID(cloudDoc.Id, _clientId)

                                                    If DocInfo IsNot Nothing Then
                                                        cloudDoc.Notes = DocInfo.DocumentNameAfterRenaming
                                                    End If
                                                End Using

                                                _myEmails.Add(cloudDoc)
                                            End If

                                        End If
                                    End If
                                End If

                            Catch ex As Exception
                                MessageBox.Show(Me, ex.Message, "LoadEmails")
                            End Try

                        End While

                    End Using
                End If

            End If

            ' Rebinding through Nothing, as in LoadDocuments, makes the grid re-read the same
            ' _myEmails instance.
            uxEmailsGrid.DataSource = Nothing
            uxEmailsGrid.DataSource = _myEmails
            If _myEmails.Count > 0 Then
                uxEmailsGrid.ChildRows(0).IsCurrent = True
            End If

            ' Columns are resized only for the email grid, after the new rows are bound.
            HelperFunctions.ResizeGridColumns(uxEmailsGrid)


            uxEmailsGrid.CurrentRow = Nothing
            uxEmailsGrid.TableElement.Update(GridUINotifyAction.DataChanged)
            uxEmailCount.Text = _myEmails.Count().ToString() + " Total Emails"

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadEmails")
        End Try

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Runs before the selected tab changes. The page being selected (e.Page, matched by Name) gets
    ''' a bold font and every other page a regular one, each built from the page's own Font.
    ''' </summary>
    Private Sub uxViewerPageView_SelectedPageChanging(ByVal sender As Object, ByVal e As RadPageViewCancelEventArgs) Handles uxViewerPageView.SelectedPageChanging
        Dim view As RadPageViewElement = uxViewerPageView.ViewElement
        For Each page As RadPageViewPage In Me.uxViewerPageView.Pages
            Dim oldFont As Font = Nothing
            ' On the first change for a page, TryGetValue leaves oldFont as Nothing, so nothing is
            ' disposed for it.
            _pageItemFonts.TryGetValue(page, oldFont)
            If page.Name = e.Page.Name Then
                Dim fntItalic As New Font(page.Font, FontStyle.Bold)
                page.Item.Font = fntItalic
                ' The new font is stored in the dictionary, so each page keeps at most one font
                ' created by this handler.
                _pageItemFonts(page) = fntItalic
            Else

                Dim fntItalic As New Font(page.Font, FontStyle.Regular)
                page.Item.Font = fntItalic
                _pageItemFonts(page) = fntItalic
            End If
            ' The old font is disposed only after the tab item has switched to the new one, so the
            ' item never refers to a disposed font.
            If oldFont IsNot Nothing Then oldFont.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Loads documents lazily on focus. LoadDocuments binds _myDocs even when it is empty, so once
    ''' it has bound the grid, later focus events do not reload. Emails are not loaded here.
    ''' </summary>
    Private Sub DocsPanelControl_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        On Error Resume Next
        If uxDocsGrid.DataSource Is Nothing Then
            LoadDocuments()
        End If

    End Sub

#End Region

End Class
