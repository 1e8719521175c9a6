' Prints the documents shown in the viewer's tabs, choosing a route by the type of the first
' control on each tab page: a TX Text Control editor, a Spire PDF viewer, an ImageMan image
' viewer, a WebBrowser, or otherwise an email tab. The email route builds a printable document in
' a ServerTextControl: a branch header, a rule, a From/Sent/To/Cc/Subject/Attachments table filled
' from the archived .eml or .msg file, and then the tab's uxEmail body appended as RTF. Image
' printing passes the viewer to the PrintPage handler through the _imagePrint and
' _printingMultiplePages fields, which must be set before PrintDocument.Print starts raising
' events. One handler prints the selected tab after its own printer dialog, and the other shows
' one dialog and prints every tab with it.
Imports Telerik.WinControls.UI
Imports System.IO
Imports MailBee.Mime
Imports MailBee.Outlook
Imports System.Drawing.Printing
Imports TXTextControl
Imports dalreZa.Branches
Imports Spire.PdfViewer.Forms
Imports Spire.Pdf
Imports dalreZa
Imports welteTix
Imports DTI.ImageMan
Imports DTI.ImageMan.Winforms

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    ' Current Branch selected

    ' File No / Client

    ' Docs are stored in cloud

    ' Data Paths

#Region "Printing"

    ''' <summary>
    ''' Prints only the selected tab. It builds starting printer settings sized to that document,
    ''' passes them to HelperFunctions.ShowPrinterDialog, and prints with whatever settings come
    ''' back.
    ''' </summary>
    Private Sub uxPrintCurrentDocument_Click(sender As Object, e As EventArgs)

        ' With On Error Resume Next a failing statement is skipped and execution goes on with the
        ' next one; the email branch reads Err after loading the message so that it can stop
        ' early.
        On Error Resume Next

        ' With no tab selected nothing happens.
        If uxViewerPageView.SelectedPage IsNot Nothing Then

            ' character
            If TypeOf uxViewerPageView.SelectedPage.Controls.Item(0) Is TextControl Then
                ' The dialog is offered the range 1 to tx.Pages, so a 4-page document shows From 1
                ' and To 4.
                Dim tx As TextControl = uxViewerPageView.SelectedPage.Controls.Item(0)
                Dim prInput As New PrinterSettings
                prInput.Copies = 1
                prInput.FromPage = 1
                prInput.MaximumPage = tx.Pages
                prInput.MinimumPage = 1
                prInput.ToPage = tx.Pages

                ' A Nothing result from ShowPrinterDialog skips printing; every branch below
                ' applies the same test.
                Dim prFinal As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, prInput, False)
                If prFinal IsNot Nothing Then
                    ' FormattingPrinter is set to the chosen printer before printing, so the text
                    ' is laid out against that printer.
                    tx.FormattingPrinter = prFinal.PrinterName

                    Dim pd As New PrintDocument
                    pd.PrinterSettings = prFinal
                    pd.DocumentName = uxViewerPageView.SelectedPage.Text
                    tx.Print(pd)
                End If


                ' PDF
            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls.Item(0) Is PdfDocumentViewer Then
                Dim uxPdf As PdfDocumentViewer = uxViewerPageView.SelectedPage.Controls.Item(0)
                ' Tag is expected to hold the PaperSize used when the PDF was rendered; TryCast
                ' yields Nothing when Tag holds anything else.
                Dim szPageSize As PaperSize = TryCast(uxPdf.Tag, PaperSize)   ' page size used to render document

                Dim prInput As New PrinterSettings
                prInput.Copies = 1
                prInput.FromPage = 1
                ' The whole PDF is offered as the default range.
                prInput.ToPage = uxPdf.PageCount
                prInput.MaximumPage = uxPdf.PageCount
                prInput.PrintRange = Printing.PrintRange.AllPages
                prInput.DefaultPageSettings.PaperSize = szPageSize

                ' Links the default page settings back to this same PrinterSettings object, so the
                ' paper size just set belongs to the settings the dialog receives.
                prInput.DefaultPageSettings.PrinterSettings = prInput

                Dim prFinal As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, prInput, False)
                If prFinal IsNot Nothing Then

                    ' The dialog's choices are copied onto Spire's own PrintSettings, because the
                    ' viewer prints through those rather than through a PrintDocument; pages print
                    ' at actual size.
                    uxPdf.PrintSettings.PrinterName = prFinal.PrinterName
                    uxPdf.PrintSettings.DocumentName = uxViewerPageView.SelectedPage.Text
                    uxPdf.PrintSettings.Collate = prFinal.Collate
                    uxPdf.PrintSettings.Copies = prFinal.Copies
                    uxPdf.PrintSettings.Duplex = prFinal.Duplex
                    uxPdf.PrintSettings.PaperSize = prFinal.DefaultPageSettings.PaperSize
                    uxPdf.PrintSettings.SelectSinglePageLayout(Spire.Pdf.Print.PdfSinglePageScalingMode.ActualSize, True)

                    ' Only AllPages, CurrentPage and SomePages reach PrintDoc; any other range,
                    ' such as Selection, prints nothing.
                    Select Case prFinal.PrintRange
                        Case Printing.PrintRange.AllPages
                            uxPdf.PrintDoc()

                        Case Printing.PrintRange.CurrentPage
                            ' CurrentPage becomes a one-page range, so page 3 gives the range 3 to
                            ' 3.
                            uxPdf.PrintSettings.SelectPageRange(uxPdf.CurrentPageNumber, uxPdf.CurrentPageNumber)
                            uxPdf.PrintDoc()

                        Case Printing.PrintRange.SomePages
                            uxPdf.PrintSettings.SelectPageRange(prFinal.FromPage, prFinal.ToPage)
                            uxPdf.PrintDoc()
                    End Select

                End If


                ' Image
            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls.Item(0) Is Viewer Then
                Dim wv As Viewer = uxViewerPageView.SelectedPage.Controls.Item(0)

                Dim prInput As New PrinterSettings
                prInput.Copies = 1
                prInput.FromPage = 1
                ' Each image in the viewer counts as one page, so three images give a range of 1
                ' to 3.
                prInput.MaximumPage = wv.Images.Count
                prInput.MinimumPage = 1
                prInput.ToPage = wv.Images.Count

                Dim prFinal As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, prInput, False)
                If prFinal IsNot Nothing Then
                    ' pDoc_PrintScaledPage reads the viewer from _imagePrint, so this must be
                    ' assigned before Print is called.
                    _imagePrint = wv

                    Dim pDoc As New PrintDocument
                    pDoc.PrinterSettings = prFinal

                    pDoc.DocumentName = uxViewerPageView.SelectedPage.Text

                    AddHandler pDoc.PrintPage, AddressOf pDoc_PrintScaledPage

                    ' A range of more than one page tells the PrintPage handler to step through
                    ' images. From 2 To 4 gives 2 and sets the flag; From 3 To 3 gives 0 and
                    ' leaves the flag as it was.
                    If (prFinal.ToPage - prFinal.FromPage) <> 0 Then

                        _printingMultiplePages = True

                    End If

                    ' Layout is suspended while the viewer's current image index is moved through
                    ' the printed pages and then put back.
                    wv.SuspendLayout()

                    ' set the print start page (0 based index)
                    Dim oldIndex = wv.Images.CurrentImageIndex
                    ' The handler always prints the viewer's current image, so the starting image
                    ' is selected first. The dialog's page number is 1-based and the index is
                    ' 0-based, so From 3 selects index 2.
                    wv.Images.CurrentImageIndex = prFinal.FromPage - 1

                    ' PrintDocument.Print raises PrintPage for each page until the handler sets
                    ' HasMorePages to False, and returns only after that, so the old index is
                    ' restored once every page has been drawn.
                    pDoc.Print()

                    ' set the old image back
                    wv.Images.CurrentImageIndex = oldIndex

                    wv.ResumeLayout()

                End If
            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls.Item(0) Is WebBrowser Then
                Dim browse As WebBrowser = uxViewerPageView.SelectedPage.Controls.Item(0)
                ' The browser's own print dialog handles the choice of printer and range.
                browse.ShowPrintDialog()
            Else

                ' Words:
                Dim ms As New ServerTextControl
                ' Any other control is taken to be an email tab. Its printout is composed in an
                ' off-screen ServerTextControl, which must be created before use and is disposed
                ' on both exits below.
                ms.Create()
                ms.Clear()

                ' Set Margins
                ms.PageMargins.Left = 50
                ms.PageMargins.Right = 50
                ms.PageMargins.Top = 50
                ms.PageMargins.Bottom = 50

                ms.Font = New Font("Segoe UI", 14)
                ' The first line is the current branch's email-friendly name, followed by a line
                ' break.
                ms.Selection.Text = _currentBranch.EmailFriendlyName + vbCrLf

                ' Add Line
                ms.Tables.Add(1, 1, 50)
                ' A one-cell table with ID 50 has a black top border of width 10, which prints as
                ' a horizontal rule under the branch name; the ID is used to fetch the table back.
                Dim tbl As Table = ms.Tables.GetItem(50)
                Dim row As TableRow = tbl.Rows(1)
                row.CellFormat.TopBorderColor = Color.Black
                row.CellFormat.TopBorderWidth = 10

                ' this is the archive path
                Dim strCurrent As String = HelperFunctions.ValidFileName(_fileNo)
                ' Messages are read from the archive folder for the file number, made valid as a
                ' file name, or from its Downloads subfolder when documents are kept in the cloud.
                ' The tab's caption is used as the file name inside that folder.
                Dim strArchivePath As String = _dataPaths.ArchivedDocumentsPath + strCurrent + "\"
                If _docsInCloud Then strArchivePath = _dataPaths.ArchivedDocumentsPath + strCurrent + "\Downloads\"

                ' Ensure Path exists...
                If Not Directory.Exists(strArchivePath) Then
                    Directory.CreateDirectory(strArchivePath)
                End If
                ' Clears any error left by the directory check or creation, so the Err test after
                ' loading reports only a failure to read the message.
                Err.Clear()

                Dim mmMessage As New MailMessage
                ' Converter 
                If Path.GetExtension(uxViewerPageView.SelectedPage.Text).ToLower = ".eml" Then
                    ' .eml files load directly; any other extension is treated as an Outlook .msg
                    ' and converted into a MailMessage with MsgConvert.
                    mmMessage.LoadMessage(strArchivePath + uxViewerPageView.SelectedPage.Text)
                Else
                    Dim cnvMsg1 As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                    mmMessage = cnvMsg1.MsgToMailMessage(strArchivePath + uxViewerPageView.SelectedPage.Text)
                End If
                ' If loading failed, the error text is shown and the partly built document is
                ' discarded without printing.
                If Err.Number <> 0 Then
                    MessageBox.Show(Me, Err.Description)
                    ms.Dispose()
                    Exit Sub
                End If

                ' Test for Cc: if not empty increase table size by one
                Dim iRows = 5
                ' The rows are From, Sent, To, Subject and Attachments, with a Cc row after To
                ' when the message has Cc recipients. The fill code below must follow the same
                ' order and the same Cc test, or values end up against the wrong labels.
                If mmMessage.Cc.Count <> 0 Then iRows = 6

                ms.Tables.Add(iRows, 2, 51)
                Dim tbl1 As Table = ms.Tables.GetItem(51)
                Dim col As TableColumn = tbl1.Columns(1)
                ' Widths are in twips: 1440 (one inch) for the labels and 9360 for the values,
                ' 10800 in total, which is 7.5 inches.
                col.Width = 1440

                col = tbl1.Columns(2)
                col.Width = 9360

                ' i is the 1-based row being written. It is advanced before each cell, so each
                ' label takes the next row.
                Dim i = 0

                ' From  

                i += 1
                Dim cell As TableCell = tbl1.Cells.GetItem(i, 1)
                ' Moves the selection to the start of the cell and sets the size to 200 and bold
                ' there before the cell text is written. TX Text Control gives font sizes in
                ' twips, so 200 is 10 points.
                ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                ms.Selection.FontSize = 200
                ms.Selection.Bold = True
                cell.Text = "From:"

                ' Sent 
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 1)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                ms.Selection.FontSize = 200
                ms.Selection.Bold = True
                cell.Text = "Sent:"

                'To   
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 1)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1

                ms.Selection.FontSize = 200
                ms.Selection.Bold = True
                cell.Text = "To:"

                'CC 
                If mmMessage.Cc.Count > 0 Then
                    ' The Cc row exists only when iRows was raised to 6, so this uses the same
                    ' Cc.Count test.
                    cell = Nothing
                    i += 1
                    cell = tbl1.Cells.GetItem(i, 1)
                    ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                    ms.Selection.FontSize = 200
                    ms.Selection.Bold = True
                    cell.Text = "Cc:"
                End If

                'Subject 
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 1)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                ms.Selection.FontSize = 200
                ms.Selection.Bold = True
                cell.Text = "Subject:"

                'Attachments
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 1)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                ms.Selection.FontSize = 200
                ms.Selection.Bold = True
                cell.Text = "Attachments:"

                ' Fill out 
                i = 0
                ' The second pass starts again at row 1 and writes the values into column 2, in
                ' the same row order as the labels.
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 2)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                ms.Selection.FontSize = 200
                cell.Text = mmMessage.From.Email

                ' Sent

                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 2)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                ms.Selection.FontSize = 200
                ' A DateSent equal to the default DateTime counts as unset, and the message's Date
                ' is shown instead; only the long date is printed, with no time.
                If mmMessage.DateSent = New DateTime Then
                    cell.Text = mmMessage.Date.ToLongDateString
                Else
                    cell.Text = mmMessage.DateSent.ToLongDateString
                End If


                'To 
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 2)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                ms.Selection.FontSize = 200
                Dim strTo = String.Empty
                ' Each address is followed by "; " and the final separator is kept, so two
                ' recipients give two entries that each end in "; ".
                For Each t As EmailAddress In mmMessage.To
                    strTo += t.Email + "; "
                Next
                cell.Text = strTo

                'CC
                If mmMessage.Cc.Count > 0 Then

                    cell = Nothing
                    i += 1
                    cell = tbl1.Cells.GetItem(i, 2)
                    ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                    ms.Selection.FontSize = 200
                    Dim strCc = String.Empty
                    For Each t As EmailAddress In mmMessage.Cc
                        strCc += t.Email + "; "
                    Next
                    cell.Text = strCc

                End If

                'Subject
                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 2)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                ms.Selection.FontSize = 200
                cell.Text = mmMessage.Subject


                'Attachments
                Dim strAttachments = String.Empty
                For Each a As Attachment In mmMessage.Attachments

                    ' Only attachments whose SavedAs is empty are listed.
                    If a.SavedAs = String.Empty Then
                        strAttachments += a.Filename + "; "
                    End If
                Next

                If strAttachments <> String.Empty Then
                    ' Cuts the text from the last ';' onward so the list has no trailing
                    ' separator: "a.pdf; b.doc; " becomes "a.pdf; b.doc".
                    strAttachments = strAttachments.Substring(0, strAttachments.LastIndexOf(";"))
                End If

                cell = Nothing
                i += 1
                cell = tbl1.Cells.GetItem(i, 2)
                ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                ms.Selection.FontSize = 200
                cell.Text = strAttachments

                ' Move to the end of the document
                ms.Selection.Start = ms.Text.Length
                ' Three line breaks at the end of the text separate the header table from the
                ' message body appended next.
                ms.Selection.Text = vbCrLf + vbCrLf + vbCrLf

                ' Grab Email Document as Temp Email
                Dim cnt() = uxViewerPageView.SelectedPage.Controls.Find("uxEmail", True)
                ' Find also searches nested controls for uxEmail. The first match's content is
                ' saved as RTF into the byte array, which Save fills, and is then appended with
                ' its own formatting kept.
                Dim tx As TextControl = cnt(0)
                Dim o() As Byte = Nothing
                tx.Save(o, TXTextControl.BinaryStreamType.RichTextFormat)

                ' Append Email to New Document
                ms.Append(o, TXTextControl.BinaryStreamType.RichTextFormat, AppendSettings.KeepSourceFormatting)

                ' Printing

                Dim prDL As New PrinterSettings
                prDL.Copies = 1
                prDL.FromPage = 1
                ' The page count is read after the body has been appended, so the range covers the
                ' whole composed printout.
                prDL.MaximumPage = ms.Pages
                prDL.MinimumPage = 1
                prDL.ToPage = ms.Pages

                Dim prFinal As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, prDL, False)
                If prFinal IsNot Nothing Then
                    ms.FormattingPrinter = prFinal.PrinterName

                    Dim pd As New PrintDocument
                    pd.PrinterSettings = prFinal
                    pd.DocumentName = uxViewerPageView.SelectedPage.Text
                    ms.Print(pd)
                End If
                ' The control is disposed whether or not anything was printed.
                ms.Dispose()

            End If   ' end of print 

        End If

    End Sub

    ''' <summary>
    ''' Prints every tab with one set of printer choices: a single dialog up front, then each page
    ''' is printed using the same type test as the single-tab handler. This handler has no On Error
    ''' Resume Next, so an exception on one tab stops the remaining tabs.
    ''' </summary>
    Private Sub uxPrintAllDocuments_Click()

        ' With no tabs, no dialog is shown.
        If uxViewerPageView.Pages.Count = 0 Then Exit Sub

        ' No MaximumPage or ToPage is set here because the range differs for each document; each
        ' branch fills in its own.
        Dim prInput As New PrinterSettings
        prInput.Copies = 1
        prInput.FromPage = 1
        prInput.MinimumPage = 1

        Dim prFinal As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, prInput, True)
        If prFinal IsNot Nothing Then

            For Each page As RadPageViewPage In uxViewerPageView.Pages

                ' character
                If TypeOf page.Controls.Item(0) Is TextControl Then
                    Dim tx As TextControl = page.Controls.Item(0)
                    tx.FormattingPrinter = prFinal.PrinterName
                    Dim pd As New PrintDocument
                    ' A clone keeps this document's ToPage and MaximumPage from changing prFinal,
                    ' which later tabs still read; FromPage still comes from the dialog.
                    pd.PrinterSettings = CType(prFinal.Clone(), PrinterSettings)
                    pd.PrinterSettings.ToPage = tx.Pages
                    pd.PrinterSettings.MaximumPage = tx.Pages
                    pd.DocumentName = page.Text
                    tx.Print(pd)

                    ' PDF
                ElseIf TypeOf page.Controls.Item(0) Is PdfDocumentViewer Then
                    Dim uxPdf As PdfDocumentViewer = page.Controls.Item(0)

                    Dim szPageSize As PaperSize = TryCast(uxPdf.Tag, PaperSize)   ' page size used to render document

                    ' A PDF always prints in full, from 1 to its page count, whatever range the
                    ' dialog returned.
                    uxPdf.PrintSettings.PrinterName = prFinal.PrinterName
                    uxPdf.PrintSettings.DocumentName = page.Text
                    uxPdf.PrintSettings.Collate = prFinal.Collate
                    uxPdf.PrintSettings.Copies = prFinal.Copies
                    uxPdf.PrintSettings.Duplex = prFinal.Duplex
                    uxPdf.PrintSettings.PaperSize = prFinal.DefaultPageSettings.PaperSize
                    uxPdf.PrintSettings.SelectSinglePageLayout(Spire.Pdf.Print.PdfSinglePageScalingMode.ActualSize, True)
                    uxPdf.PrintSettings.SelectPageRange(1, uxPdf.PageCount)
                    uxPdf.PrintDoc()

                    ' Image
                ElseIf TypeOf page.Controls.Item(0) Is Viewer Then
                    Dim wv As Viewer = page.Controls.Item(0)
                    ' The viewer is passed to the PrintPage handler in the same way as in the
                    ' single-tab case.
                    _imagePrint = wv

                    Dim pDoc As New PrintDocument
                    pDoc.PrinterSettings = CType(prFinal.Clone(), PrinterSettings)
                    ' The clone's ToPage is the image count, so the handler stops at the last
                    ' image.
                    pDoc.PrinterSettings.ToPage = wv.Images.Count
                    pDoc.DocumentName = page.Text

                    AddHandler pDoc.PrintPage, AddressOf pDoc_PrintScaledPage

                    ' Multi-page mode follows the dialog's range, not this document's image count.
                    If (prFinal.ToPage - prFinal.FromPage) <> 0 Then
                        _printingMultiplePages = True
                    End If

                    wv.SuspendLayout()

                    ' set the print start page (0 based index)
                    Dim oldIndex = wv.Images.CurrentImageIndex
                    ' Every image viewer starts at the dialog's From page, so From 2 starts each
                    ' viewer at its second image.
                    wv.Images.CurrentImageIndex = prFinal.FromPage - 1

                    pDoc.Print()

                    ' set the old image back
                    wv.Images.CurrentImageIndex = oldIndex

                    wv.ResumeLayout()

                ElseIf TypeOf page.Controls.Item(0) Is WebBrowser Then
                    ' Browsers print directly, with no further dialog.
                    CType(page.Controls.Item(0), WebBrowser).Print()

                Else
                    ' The email is composed in the same way as in the single-tab case, with Using
                    ' disposing the ServerTextControl even if a step throws.
                    Using ms As New ServerTextControl

                        ms.Create()
                        ms.Clear()

                        ' Set Margins
                        ms.PageMargins.Left = 50
                        ms.PageMargins.Right = 50
                        ms.PageMargins.Top = 50
                        ms.PageMargins.Bottom = 50

                        ms.Font = New Font("Segoe UI", 14)
                        ms.Selection.Text = _currentBranch.EmailFriendlyName + vbCrLf

                        ' Add Line
                        ms.Tables.Add(1, 1, 50)
                        Dim tbl As Table = ms.Tables.GetItem(50)
                        Dim row As TableRow = tbl.Rows(1)
                        row.CellFormat.TopBorderColor = Color.Black
                        row.CellFormat.TopBorderWidth = 10


                        ' this is the archive path

                        Dim strCurrent As String = HelperFunctions.ValidFileName(_fileNo)
                        Dim strArchivePath As String = _dataPaths.ArchivedDocumentsPath + strCurrent + "\"
                        If _docsInCloud Then strArchivePath = _dataPaths.ArchivedDocumentsPath + strCurrent + "\Downloads\"

                        ' Ensure Path exists...
                        If Not Directory.Exists(strArchivePath) Then
                            Directory.CreateDirectory(strArchivePath)
                        End If

                        Dim mmMessage As New MailMessage
                        ' Converter 
                        If Path.GetExtension(page.Text).ToLower = ".eml" Then
                            mmMessage.LoadMessage(strArchivePath + page.Text)
                        Else
                            Dim cnvMsg1 As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                            mmMessage = cnvMsg1.MsgToMailMessage(strArchivePath + page.Text)
                        End If

                        ' Test for Cc: if not empty increase table size by one
                        Dim iRows = 5
                        If mmMessage.Cc.Count <> 0 Then iRows = 6

                        ms.Tables.Add(iRows, 2, 51)
                        Dim tbl1 As Table = ms.Tables.GetItem(51)
                        Dim col As TableColumn = tbl1.Columns(1)
                        col.Width = 1440

                        col = tbl1.Columns(2)
                        col.Width = 9360

                        Dim i = 0

                        ' From

                        i += 1
                        Dim cell As TableCell = tbl1.Cells.GetItem(i, 1)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                        ms.Selection.FontSize = 200
                        ms.Selection.Bold = True
                        cell.Text = "From:"

                        ' Sent
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 1)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                        ms.Selection.FontSize = 200
                        ms.Selection.Bold = True
                        cell.Text = "Sent:"


                        'To  
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 1)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                        ms.Selection.FontSize = 200
                        ms.Selection.Bold = True
                        cell.Text = "To:"

                        'CC
                        If mmMessage.Cc.Count > 0 Then
                            cell = Nothing
                            i += 1
                            cell = tbl1.Cells.GetItem(i, 1)
                            ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                            ms.Selection.FontSize = 200
                            ms.Selection.Bold = True
                            cell.Text = "Cc:"
                        End If

                        'Subject  
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 1)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                        ms.Selection.FontSize = 200
                        ms.Selection.Bold = True
                        cell.Text = "Subject:"

                        'Attachments
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 1)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 1).Start - 1
                        ms.Selection.FontSize = 200
                        ms.Selection.Bold = True
                        cell.Text = "Attachments:"

                        ' Fill out 
                        i = 0
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 2)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                        ms.Selection.FontSize = 200
                        cell.Text = mmMessage.From.Email

                        ' Sent

                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 2)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                        ms.Selection.FontSize = 200
                        If mmMessage.DateSent = New DateTime Then
                            cell.Text = mmMessage.Date.ToLongDateString
                        Else
                            cell.Text = mmMessage.DateSent.ToLongDateString
                        End If


                        'To 
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 2)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                        ms.Selection.FontSize = 200
                        Dim strTo = String.Empty
                        For Each t As EmailAddress In mmMessage.To
                            strTo += t.Email + "; "
                        Next
                        cell.Text = strTo

                        'CC
                        If mmMessage.Cc.Count > 0 Then

                            cell = Nothing
                            i += 1
                            cell = tbl1.Cells.GetItem(i, 2)
                            ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                            ms.Selection.FontSize = 200
                            Dim strCc = String.Empty
                            For Each t As EmailAddress In mmMessage.Cc
                                strCc += t.Email + "; "
                            Next
                            cell.Text = strCc

                        End If

                        'Subject
                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 2)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                        ms.Selection.FontSize = 200
                        cell.Text = mmMessage.Subject


                        'Attachments
                        Dim strAttachments = String.Empty
                        For Each a As Attachment In mmMessage.Attachments

                            If a.SavedAs = String.Empty Then
                                strAttachments += a.Filename + "; "
                            End If
                        Next

                        If strAttachments <> String.Empty Then
                            strAttachments = strAttachments.Substring(0, strAttachments.LastIndexOf(";"))
                        End If

                        cell = Nothing
                        i += 1
                        cell = tbl1.Cells.GetItem(i, 2)
                        ms.Selection.Start = tbl1.Cells.GetItem(i, 2).Start - 1
                        ms.Selection.FontSize = 200
                        cell.Text = strAttachments

                        ' Move to the end of the document
                        ms.Selection.Start = ms.Text.Length
                        ms.Selection.Text = vbCrLf + vbCrLf + vbCrLf

                        ' Grab this tab's Email Document as Temp Email
                        Dim cnt() = page.Controls.Find("uxEmail", True)
                        Dim tx As TextControl = cnt(0)
                        Dim o() As Byte = Nothing
                        tx.Save(o, TXTextControl.BinaryStreamType.RichTextFormat)

                        ' Append Email to New Document
                        ms.Append(o, TXTextControl.BinaryStreamType.RichTextFormat, AppendSettings.KeepSourceFormatting)

                        ' The composed email prints with prFinal itself rather than a clone, so
                        ' the dialog's range applies unchanged.
                        ms.FormattingPrinter = prFinal.PrinterName

                        Dim pd As New PrintDocument
                        pd.PrinterSettings = prFinal
                        pd.DocumentName = page.Text
                        ms.Print(pd)

                    End Using

                End If   ' end of print 

            Next
        End If

    End Sub

    ''' <summary>
    ''' PrintPage handler for image viewers. It draws the viewer's current image on the page,
    ''' shrinking it to fit where needed and centering it, then moves to the next image and decides
    ''' whether another page follows. It works on the viewer stored in _imagePrint, so it serves
    ''' whichever viewer was assigned last.
    ''' </summary>
    Private Sub pDoc_PrintScaledPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' get the current image
        Dim cImage As DTI.ImageMan.ImImage = _imagePrint.Images.CurrentImage

        ' get the page size
        Dim pageWidth As Integer = e.PageBounds.Width
        ' PageBounds are in hundredths of an inch.
        Dim pageHeight As Integer = e.PageBounds.Height

        ' Converts pixels to hundredths of an inch using the image resolution, with anything below
        ' 72 dpi treated as 72: 2550 by 3300 pixels at 300 dpi gives 850 by 1100.
        Dim uw As Single = cImage.Width / Math.Max(cImage.Resolution.X, 72.0F) * 100.0F
        Dim uh As Single = cImage.Height / Math.Max(cImage.Resolution.Y, 72.0F) * 100.0F

        '// select the best fitting scaling / cropping mode
        Dim destRect As New Rectangle

        ' An image too large in either direction is scaled by the smaller ratio so that both sides
        ' fit. For example, 1000 by 1300 on an 850 by 1100 page gives ratios of 0.85 and about
        ' 0.846, so the height decides: the result is 846 by 1100, shifted 2 to the right.
        If uw > pageWidth OrElse uh > pageHeight Then
            Dim ratioWidth As Single = pageWidth / uw
            Dim ratioHeight As Single = pageHeight / uh

            ' scale the image to the page and center it

            If ratioWidth < ratioHeight Then
                ' scale X (width)
                destRect.X = 0
                destRect.Width = CInt(Fix(uw * ratioWidth))
                destRect.Y = 0
                destRect.Height = CInt(Fix(uh * ratioWidth))
            Else
                ' scale Y (height)
                destRect.X = 0
                destRect.Width = CInt(Fix(uw * ratioHeight))
                destRect.Y = 0
                destRect.Height = CInt(Fix(uh * ratioHeight))
            End If

            ' the image may not fill the height (if scaling is by X), center vertically
            If destRect.Height < pageHeight Then
                destRect.Offset(0, CType(((pageHeight - destRect.Height) / 2D), Integer))
            End If

            ' the image may not fill the width (if scaling is by Y), center horizontally
            If destRect.Width < pageWidth Then
                destRect.Offset(CType(((pageWidth - destRect.Width) / 2D), Integer), 0)
            End If
        Else
            ' TRP_ALIGN_CENTER

            destRect.X = CInt(Fix((pageWidth - uw) / 2.0F))
            ' An image that fits is drawn at its natural size and centered: 400 by 300 on an 850
            ' by 1100 page starts at 225, 400.
            destRect.Width = CInt(Fix(uw))
            destRect.Y = CInt(Fix((pageHeight - uh) / 2.0F))
            destRect.Height = CInt(Fix(uh))
        End If

        ' print the image
        _imagePrint.Images.CurrentImage.Print(e.Graphics, destRect)

        ' more pages?
        If _printingMultiplePages AndAlso
           _imagePrint.Images.CurrentImageIndex <= _imagePrint.Images.Count - 1 Then
            ' The index is captured before MoveNext because the stop test needs the page that was
            ' just printed.
            Dim printedIndex = _imagePrint.Images.CurrentImageIndex
            ' move to the next page
            Call _imagePrint.Images.MoveNext()

            ' HasMorePages is decided from the index of the page just printed, compared with the
            ' dialog's ToPage converted to a zero-based index, and with the last image, where
            ' MoveNext stops.
            If printedIndex < (Math.Min(e.PageSettings.PrinterSettings.ToPage, _imagePrint.Images.Count) - 1) Then
                ' With From 2, To 4 and five images, indexes 1 and 2 are followed by more pages,
                ' and index 3 ends the job, so images 2 to 4 print. A ToPage above the image count
                ' is capped at the last image.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Else
            ' Single-page jobs end here and the viewer moves back to its first image; the calling
            ' handler then restores the index it saved.
            e.HasMorePages = False

            ' move back to the first page
            Call _imagePrint.Images.MoveFirst()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Both email menu handlers call EmailSelectedDocuments and differ only in the Boolean they
    ''' pass: False here and True in the other.
    ''' </summary>
    Private Sub uxEmailSelectedDocuments_Click(sender As Object, e As EventArgs)

        EmailSelectedDocuments(False)

    End Sub

    Private Sub uxEmailSameFormat_Click(sender As Object, e As EventArgs)

        EmailSelectedDocuments(True)

    End Sub

End Class
