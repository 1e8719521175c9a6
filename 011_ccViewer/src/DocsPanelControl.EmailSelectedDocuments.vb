' Builds email attachments from the documents selected in the grid and passes their file paths to
' the email form. For each selected row it looks for an open viewer tab with that document's name
' and selects it. When the document is not open and documents are held in the cloud, it first
' downloads the document into a Downloads folder for this file number. It then either attaches the
' stored file or writes a PDF copy beside it. Word-processing formats are converted through an
' open text control or SaveDocumentFileAsPdf, and image formats through an image-to-PDF helper.
' All paths go to ShowEmailForms in one call after the loop.
Imports System.IO
Imports System.Linq
Imports Spire.PdfViewer.Forms
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports MailBee.Mime
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports TXTextControl
Imports DTI.ImageMan.Core
Imports dalreZa
Imports IxmeFen
Imports DTI.ImageMan.Codecs
Imports DTI.ImageMan.Twain
Imports System.Windows

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' With emailSameFormat True the stored files are attached as they are; with False a PDF copy
    ''' is attached, named with a .pdf extension, so "Letter.docx" becomes "Letter.pdf" in the same
    ''' folder.
    ''' </summary>
    Private Sub EmailSelectedDocuments(emailSameFormat As Boolean)

        Dim data As New welteTix.ccData
        Dim attachments As New List(Of welteTix.Attachments)
        Dim emailingDocName As String
        ' Every archive and Downloads path below is built from this folder-safe form of the file
        ' number.
        Dim dirFileNo As String = welteTix.HelperFunctions.ValidFileName(_fileNo)

        For Each row As GridViewRowInfo In uxDocsGrid.SelectedRows
            Dim selectedEmailDoc As Documents = row.DataBoundItem
            emailingDocName = selectedEmailDoc.Name
            If selectedEmailDoc IsNot Nothing Then
                Dim selectedDocFound As Boolean = False
                ' Tab text is compared with the document name, ignoring case. The first match
                ' becomes the selected page, so later code that reads SelectedPage sees this
                ' document's control.
                For Each pageView As RadPageViewPage In uxViewerPageView.Pages
                    If String.Compare(pageView.Text, selectedEmailDoc.Name, True) = 0 Then
                        'found it.
                        selectedDocFound = True
                        uxViewerPageView.SelectedPage = pageView
                        Exit For
                    End If
                Next
                If Not selectedDocFound AndAlso _docsInCloud Then
                    ''Need to download it first to a temp location
                    If File.Exists(selectedEmailDoc.FullName) Then File.Delete(selectedEmailDoc.FullName)
                    If Not File.Exists(selectedEmailDoc.FullName) Then
                        If data IsNot Nothing Then
                            ' The Downloads folder must exist before the download writes into it.
                            If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads") Then
                                Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads")
                            End If
                            ' Cloud documents end up in the Downloads folder, which the cloud
                            ' branches below use as their source.
                            data.DownloadDocumentFromCloud(_clientNo, _fileNo, selectedEmailDoc.Id, _dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads\", _dataPaths.DatabasesPath)
                        End If
                    End If
                End If
                Dim emailDocName As String = String.Empty
                Dim attachment As New welteTix.Attachments
                ' The extension is lower-cased to match the lower-case Case lists below.
                Dim ext As String = Path.GetExtension(emailingDocName).ToLower
                If emailSameFormat = False Then 'generate a pdf file for the email
                    emailDocName = Path.ChangeExtension(emailingDocName, ".pdf")
                Else
                    emailDocName = emailingDocName
                    ' In same-format mode the attachment points at the stored file: the Downloads
                    ' folder for cloud documents, otherwise the archive folder for this file
                    ' number.
                    If _docsInCloud Then
                        attachment.FileName = _dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads\" & emailDocName
                    Else
                        attachment.FileName = _dataPaths.ArchivedDocumentsPath & dirFileNo & "\" & emailDocName
                    End If
                End If
                ' Only FileName reaches the email form; Name is not passed on.
                attachment.Name = emailDocName
                If emailSameFormat = False Then 'need to generate a pdf file
                    If _docsInCloud Then
                        attachment.FileName = _dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads\" & emailDocName
                        ' In the cloud branch, word-processing documents are converted from the
                        ' document's FullName, while images are read from the Downloads folder.
                        Select Case ext
                            Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                                ''Documents final type
                                SaveDocumentFileAsPdf(selectedEmailDoc.FullName, ext, attachment.FileName)

                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga",
                             ".tif", ".tiff", ".wmf", ".wpg"
                                ''image formats
                                Dim formTabPage As System.Windows.Forms.Control = If(uxViewerPageView.SelectedPage Is Nothing, Nothing, DirectCast(uxViewerPageView.SelectedPage, RadPageViewPage).Controls.Item(0))
                                'this will always be the original image
                                welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & dirFileNo & "\Downloads\" & emailingDocName, attachment.FileName)
                        End Select
                    Else
                        attachment.FileName = _dataPaths.ArchivedDocumentsPath & dirFileNo & "\" & emailDocName
                        Select Case ext
                            Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                                ''Documents final type
                                Dim txBox As TXTextControl.TextControl = If(selectedDocFound, TryCast(DirectCast(uxViewerPageView.SelectedPage, RadPageViewPage).Controls.Item(0), TXTextControl.TextControl), Nothing)
                                ' If the document is open in a tab whose first control is a
                                ' TextControl, that control saves its current content as PDF.
                                ' Otherwise the archived file is loaded and converted.
                                If txBox IsNot Nothing Then
                                    txBox.Save(attachment.FileName, StreamType.AdobePDF)
                                Else
                                    SaveDocumentFileAsPdf(_dataPaths.ArchivedDocumentsPath & dirFileNo & "\" & emailingDocName, ext, attachment.FileName)
                                End If


                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga",
                             ".tif", ".tiff", ".wmf", ".wpg"
                                ''image formats
                                Dim formTabPage As System.Windows.Forms.Control = If(uxViewerPageView.SelectedPage Is Nothing, Nothing, DirectCast(uxViewerPageView.SelectedPage, RadPageViewPage).Controls.Item(0))
                                'this will always be the original image
                                welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & dirFileNo & "\" & emailingDocName, attachment.FileName)
                        End Select
                    End If
                End If
                attachments.Add(attachment)
            End If
        Next

        ' Only the file paths are passed on, in the order the rows were selected.
        Dim attachmentList As New List(Of String)
        For Each item As welteTix.Attachments In attachments
            attachmentList.Add(item.FileName)
        Next
        ' The email form is opened once for all attachments; with no selected rows the array is
        ' empty.
        data.ShowEmailForms(attachmentList.ToArray, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", "", "")

    End Sub

    ''' <summary>
    ''' Loads the source into an off-screen ServerTextControl in the format chosen by its extension
    ''' and saves it as PDF at pdfPath; the Using block disposes the control.
    ''' </summary>
    Private Sub SaveDocumentFileAsPdf(sourcePath As String, ext As String, pdfPath As String)
        Using tx As New TXTextControl.ServerTextControl
            ' Create must run before the control can load or save.
            tx.Create()
            tx.Clear()
            ' Layout is formatted against display metrics, so no installed printer is needed.
            tx.FormattingPrinter = "Display"
            ' The extension is upper-cased here, so either case matches. An unlisted extension
            ' loads nothing, and the save below writes a PDF of the cleared, empty document.
            Select Case ext.ToUpper
                Case ".DOC"
                    tx.Load(sourcePath, StreamType.MSWord)
                Case ".DOCX"
                    tx.Load(sourcePath, StreamType.WordprocessingML)
                Case ".RTF"
                    Dim loadSettings As New TXTextControl.LoadSettings
                    ' The RTF loader is asked to validate that the file really is RTF.
                    loadSettings.ValidateFormat = True
                    tx.Load(sourcePath, StreamType.RichTextFormat, loadSettings)
                ' XML is loaded as plain text, so its markup appears literally in the PDF.
                Case ".TXT", ".XML"
                    tx.Load(sourcePath, StreamType.PlainText)
            End Select
            tx.Save(pdfPath, StreamType.AdobePDF)
        End Using
    End Sub

End Class
