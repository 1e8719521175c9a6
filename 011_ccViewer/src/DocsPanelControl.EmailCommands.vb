' Builds email attachments from the documents open in the viewer tabs and passes them to the email
' forms. It also starts Simplifile for the same client and file, and sets the drag effect for the
' document and email grids. Each email handler maps a tab's title to a file under the archived
' documents folder for the current file number: inside a Downloads subfolder when documents are
' kept in the cloud, and directly in that folder otherwise. When the same-format toggle is off,
' word-processing tabs are saved to PDF from their live text control and image tabs are converted
' from their file on disk, so each PDF is written before the path list reaches ShowEmailForms. All
' of these commands read the shared fields _fileNo, _clientNo, _dataPaths and _docsInCloud.
Imports System.IO
Imports welteTix
Imports dalreZa
Imports IxmeFen
Imports DTI.ImageMan
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Imports Encoding = System.Text.Encoding
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Export
Imports System.Text
Imports DTI.ImageMan.Classes

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

#Region "Email Commands"

    ''' <summary>
    ''' Emails only the selected viewer tab, using its title as the document's file name, and
    ''' ignores the result of ShowEmailForms, so the tab stays open afterwards.
    ''' </summary>
    Private Sub uxEmailCurrentDocument_Click(sender As Object, e As EventArgs)
        Dim lfileNo As String
        ' The file number goes through ValidFileName before it is used as a folder name, while the
        ' raw _fileNo is still what ShowEmailForms receives.
        lfileNo = Global.welteTix.HelperFunctions.ValidFileName(_fileNo)
        Dim lAttachments As New List(Of Attachments)
        Dim lFileName As String = uxViewerPageView.SelectedPage.Text
        ' Lower-casing lets the Select Case below also match ".DOCX" or ".Tif", and a name with no
        ' extension matches none of the listed cases and falls to Case Else.
        Dim lExtension As String = Path.GetExtension(lFileName).ToLower
        Dim lNewFileName As String = String.Empty
        Dim lAttachment As New Attachments
        lAttachment.Name = lNewFileName

        ' With the toggle on, the file is attached unchanged from its stored location; with it
        ' off, only the target name is set here, e.g. "Deed.docx" becomes "Deed.pdf", and the path
        ' is chosen in the block below.
        If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
            lNewFileName = Path.ChangeExtension(lFileName, ".pdf") 'always pdf if sent
        Else
            lNewFileName = lFileName
            If _docsInCloud Then
                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lNewFileName    'so it tracks the pdf to the sent email
            Else
                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lNewFileName    'so it tracks the pdf to the sent email
            End If
        End If
        If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
            If _docsInCloud Then    'this means we re working in AzureStorage and not local
                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lNewFileName    'so it tracks the pdf to the sent email
                If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                    Select Case lExtension
                        Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                            ' For word-processing types the first control on the page must be the
                            ' TX Text Control showing the document; it writes its current content
                            ' as PDF to the target path, e.g. ...\Downloads\Deed.pdf.
                            Dim lTextControl As TXTextControl.TextControl = uxViewerPageView.SelectedPage.Controls(0)
                            lTextControl.Save(lAttachment.FileName, TXTextControl.StreamType.AdobePDF)
                        Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                            Dim lImageViewer As Control = uxViewerPageView.SelectedPage.Controls(0)
                            ' Images are converted from the original file in the Downloads folder
                            ' rather than from the viewer control, so that file must exist on
                            ' disk; scan.tif becomes scan.pdf beside it.
                            Global.welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lFileName, lAttachment.FileName)
                        Case Else
                            ' Other types are not converted, so the attachment path falls back to
                            ' the original name, e.g. notes.msg is sent as it is even with the
                            ' toggle off.
                            lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lFileName
                    End Select
                End If
            Else    'we re working locally
                ' Local storage follows the same steps without the Downloads subfolder; the
                ' archived documents path is joined to the file number by plain concatenation, so
                ' it must end with a separator.
                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lNewFileName    'so it tracks the pdf to the sent email
                If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                    Select Case lExtension
                        Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                            Dim lTextControl As TXTextControl.TextControl = uxViewerPageView.SelectedPage.Controls(0)
                            lTextControl.Save(lAttachment.FileName, TXTextControl.StreamType.AdobePDF)
                        Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                            Dim lImageViewer As Control = uxViewerPageView.SelectedPage.Controls(0)
                            Global.welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lFileName, lAttachment.FileName)
                        Case Else
                            lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lFileName
                    End Select
                End If
            End If
            'get ready to email
        End If
        ' The single attachment goes through the same list-to-array step as the multi-tab handler,
        ' so ShowEmailForms receives a string array of full paths.
        lAttachments.Add(lAttachment)

        Dim lAttachmentsPath As New List(Of String)
        For Each lItem As Attachments In lAttachments
            lAttachmentsPath.Add(lItem.FileName)
        Next
        Dim lccData As New ccData
        Dim lAttachmentPaths() As String = lAttachmentsPath.ToArray
        ' Passes the raw _fileNo with the client number, database path, the most recently used
        ' company from personal options and the cloud flag; the remaining arguments are constants.
        lccData.ShowEmailForms(lAttachmentPaths, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", "", "")
    End Sub

    ''' <summary>
    ''' Applies the selected-tab logic to every tab in uxViewerPageView, in tab order, so one email
    ''' gets one attachment per open document, each converted or not by the same toggle.
    ''' </summary>
    Private Sub uxEmailOpenDocuments_Click(sender As Object, e As EventArgs)
        Dim lfileNo As String
        lfileNo = Global.welteTix.HelperFunctions.ValidFileName(_fileNo)
        Dim lAttachments As New List(Of Attachments)
        ' Each tab builds its own Attachments object, and an exception from a save or conversion
        ' on any tab leaves this handler before the email form is shown.
        For Each lPage As RadPageViewPage In uxViewerPageView.Pages
            Dim lFileName As String = lPage.Text
            Dim lExtension As String = Path.GetExtension(lFileName).ToLower
            Dim lNewFileName As String = String.Empty
            Dim lAttachment As New Attachments
            lAttachment.Name = lNewFileName

            If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                lNewFileName = Path.ChangeExtension(lFileName, ".pdf") 'always pdf if sent
            Else
                lNewFileName = lFileName
                If _docsInCloud Then
                    lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lNewFileName    'so it tracks the pdf to the sent email
                Else
                    lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lNewFileName    'so it tracks the pdf to the sent email
                End If
            End If
            If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                If _docsInCloud Then    'this means we re working in AzureStorage and not local
                    lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lNewFileName    'so it tracks the pdf to the sent email
                    If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                        Select Case lExtension
                            Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                                Dim lTextControl As TXTextControl.TextControl = lPage.Controls(0)
                                lTextControl.Save(lAttachment.FileName, TXTextControl.StreamType.AdobePDF)
                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                                Dim lImageViewer As Control = lPage.Controls(0)
                                Global.welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lFileName, lAttachment.FileName)
                            Case Else
                                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\Downloads\" & lFileName
                        End Select
                    End If
                Else    'we re working locally
                    lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lNewFileName    'so it tracks the pdf to the sent email
                    If uxEmailSameFormat.ToggleState = Enumerations.ToggleState.Off Then
                        Select Case lExtension
                            Case ".docx", ".doc", ".rtf", ".txt", ".xml"
                                Dim lTextControl As TXTextControl.TextControl = lPage.Controls(0)
                                lTextControl.Save(lAttachment.FileName, TXTextControl.StreamType.AdobePDF)
                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                                Dim lImageViewer As Control = lPage.Controls(0)
                                Global.welteTix.HelperFunctions.ConvertImagetoPDF(_dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lFileName, lAttachment.FileName)
                            Case Else
                                lAttachment.FileName = _dataPaths.ArchivedDocumentsPath & lfileNo & "\" & lFileName
                        End Select
                    End If
                    'get ready to email
                End If
            End If
            lAttachments.Add(lAttachment)
        Next
        Dim lAttachmentsPath As New List(Of String)
        For Each lItem As Attachments In lAttachments
            lAttachmentsPath.Add(lItem.FileName)
        Next
        Dim lccData As New ccData
        Dim lAttachmentPaths() As String = lAttachmentsPath.ToArray
        ' When ShowEmailForms returns True, every viewer tab is closed; on False, the tabs are
        ' left as they were.
        If lccData.ShowEmailForms(lAttachmentPaths, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, String.Empty, 0, False, "", "", "") Then
            uxViewerPageView.Pages.Clear()
        End If

    End Sub

#End Region

#Region "Simplifile Commands"
    ''' <summary>
    ''' Starts Simplifile through ccData with the same client number, raw file number, database path
    ''' and cloud flag that the email commands use.
    ''' </summary>
    Private Sub uxSimplifile_Click(sender As Object, e As EventArgs) Handles uxSimplifile.Click
        Dim lData As New ccData
        lData.StartSimplifile(_clientNo, _fileNo, _dataPaths.DatabasesPath, _docsInCloud)
    End Sub
#End Region

#Region "Drop Events"
    ''' <summary>
    ''' Shared by the documents grid and the emails grid; it only sets e.Effect and reads no file
    ''' contents.
    ''' </summary>
    Private Sub uxDocsGrid_DragEnter(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragEnter, uxEmailsGrid.DragEnter
        ' Get the data from the e.Data object.   
        Dim formats As List(Of String) = e.Data.GetFormats().ToList
        Dim lEffectList As DragDropEffects = DragDropEffects.Copy

        ' Only the folder of the first dropped path is checked: if it is missing, the code tries
        ' to create it, and the drop is refused only if the folder still does not exist
        ' afterwards.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim filePaths As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            Dim lDirectory As String = IO.Path.GetDirectoryName(filePaths(0))
            If Not IO.Directory.Exists(lDirectory) Then
                IO.Directory.CreateDirectory(lDirectory)
            End If
            If Not IO.Directory.Exists(lDirectory) Then
                lEffectList = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") OrElse e.Data.GetDataPresent("FileGroupDescriptorW") Then
            lEffectList = DragDropEffects.Copy
        Else
            ' Any other data, such as plain text, gets the no-drop effect.
            lEffectList = DragDropEffects.None
        End If
        e.Effect = lEffectList
    End Sub

#End Region

End Class
