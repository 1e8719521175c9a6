' Prints whatever document is open in the selected viewer tab, choosing a path by the type of the
' tab's first child control. Text, PDF and image viewers get printer settings preset to the page
' now shown, and only print when ShowPrinterDialog returns settings. A web browser shows its own
' print dialog. Any other control is treated as an e-mail: a header table is built in an
' off-screen ServerTextControl, the message body is appended from the tab's uxEmail control, and
' the whole document is printed.
Imports System.Drawing.Printing
Imports System.IO
Imports MailBee.Mime
Imports MailBee.Outlook
Imports Spire.Pdf.Print
Imports Spire.PdfViewer.Forms
Imports TXTextControl

Partial Public Class DocsPanelControl
	Inherits UserControl

#Region "Private Methods"
	Private Sub uxPrintCurrentPage_Click(sender As Object, e As EventArgs)
		If uxViewerPageView.SelectedPage IsNot Nothing Then
			' The tab's first control decides the branch, so viewers must be added to a tab before
			' any other child control.
			If TypeOf (uxViewerPageView.SelectedPage.Controls(0)) Is TextControl Then
				Dim _textControl As TextControl = TryCast((uxViewerPageView.SelectedPage.Controls(0)), TextControl)

				Dim printerSettings As New Printing.PrinterSettings
				printerSettings.Copies = CType(1, Short)
				' The page number is read from the text of the first child of the tab's second
				' control; CType throws if that text is not a whole number. For a text of "3",
				' FromPage and ToPage both become 3.
				Dim pageNumber As String = uxViewerPageView.SelectedPage.Controls(1).Controls(0).Text
				printerSettings.FromPage = CType(pageNumber, Integer)
				printerSettings.MaximumPage = _textControl.Pages
				printerSettings.MinimumPage = 1
				printerSettings.ToPage = CType(pageNumber, Integer)
				printerSettings.PrintRange = Printing.PrintRange.SomePages

				Dim PrinterSettings1 As Printing.PrinterSettings = welteTix.HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)
				If PrinterSettings1 IsNot Nothing Then
					' FormattingPrinter is set to the chosen printer before Print so that page
					' layout uses the printer that will actually print.
					_textControl.FormattingPrinter = PrinterSettings1.PrinterName
					Dim pDoc As New PrintDocument
					pDoc.PrinterSettings = PrinterSettings1
					pDoc.DocumentName = uxViewerPageView.SelectedPage.Text
					_textControl.Print(pDoc)
				End If
			ElseIf TypeOf (uxViewerPageView.SelectedPage.Controls(0)) Is PdfDocumentViewer Then
				Dim spireViewer As PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), PdfDocumentViewer)
				' The viewer's Tag is expected to hold the document's PaperSize; TryCast yields
				' Nothing if it holds anything else, and that Nothing becomes the default paper
				' size.
				Dim pSize As PaperSize = TryCast(spireViewer.Tag, PaperSize)

				Dim printerSettings As New Printing.PrinterSettings
				printerSettings.Copies = CType(1, Short)
				printerSettings.FromPage = CType(spireViewer.CurrentPageNumber, Integer)
				printerSettings.MaximumPage = spireViewer.PageCount
				printerSettings.MinimumPage = 1
				printerSettings.ToPage = CType(spireViewer.CurrentPageNumber, Integer)
				printerSettings.PrintRange = Printing.PrintRange.SomePages
				printerSettings.DefaultPageSettings.PaperSize = pSize

				printerSettings.DefaultPageSettings.PrinterSettings = printerSettings
				' The dialog's result is copied field by field into the PDF viewer's own
				' PrintSettings, because PrintDoc prints from those settings rather than from a
				' PrinterSettings object.
				Dim PrinterSettings1 As Printing.PrinterSettings = welteTix.HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)
				If PrinterSettings1 IsNot Nothing Then
					spireViewer.PrintSettings.PrinterName = PrinterSettings1.PrinterName
					spireViewer.PrintSettings.DocumentName = uxViewerPageView.SelectedPage.Text
					spireViewer.PrintSettings.Collate = PrinterSettings1.Collate
					spireViewer.PrintSettings.Copies = CType(PrinterSettings1.Copies, Integer)
					spireViewer.PrintSettings.Duplex = PrinterSettings1.Duplex
					spireViewer.PrintSettings.PaperSize = PrinterSettings1.DefaultPageSettings.PaperSize

					' ActualSize prints each PDF page at its own size instead of fitting it to the
					' paper.
					spireViewer.PrintSettings.SelectSinglePageLayout(PdfSinglePageScalingMode.ActualSize, True)
					' Each supported print range maps to a page range on the viewer; any other
					' range prints nothing.
					Select Case PrinterSettings1.PrintRange
						Case Printing.PrintRange.AllPages
							spireViewer.PrintDoc()
						Case Printing.PrintRange.CurrentPage
							spireViewer.PrintSettings.SelectPageRange(spireViewer.CurrentPageNumber, spireViewer.CurrentPageNumber)
							spireViewer.PrintDoc()
						Case Printing.PrintRange.SomePages
							spireViewer.PrintSettings.SelectPageRange(PrinterSettings1.FromPage, PrinterSettings1.ToPage)
							spireViewer.PrintDoc()
					End Select
				End If
			ElseIf TypeOf (uxViewerPageView.SelectedPage.Controls(0)) Is DTI.ImageMan.Winforms.Viewer Then
				Dim vwr As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
				Dim printerSettings As New Printing.PrinterSettings
				printerSettings.Copies = CType(1, Short)
				' Image indexes start at 0 and printer pages at 1, so index 2 becomes page 3.
				printerSettings.FromPage = CType(vwr.Images.CurrentImageIndex + 1, Integer)
				printerSettings.MaximumPage = vwr.Images.Count
				printerSettings.MinimumPage = 1
				printerSettings.ToPage = CType(vwr.Images.CurrentImageIndex + 1, Integer)
				printerSettings.PrintRange = Printing.PrintRange.SomePages

				Dim PrinterSettings1 As Printing.PrinterSettings = welteTix.HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)
				If PrinterSettings1 IsNot Nothing Then
					' These fields are set before Print because PrintDocument.Print raises
					' PrintPage during the call, and pDoc_PrintScaledPage is the handler attached
					' to it.
					_imagePrint = vwr
					Dim pDoc As New PrintDocument
					pDoc.PrinterSettings = PrinterSettings1
					pDoc.DocumentName = uxViewerPageView.SelectedPage.Text

					AddHandler pDoc.PrintPage, AddressOf pDoc_PrintScaledPage
					_printingMultiplePages = False
					vwr.SuspendLayout()

					' The shown image is moved to the first page to be printed and put back
					' afterwards, with layout suspended meanwhile so the move is not redrawn.
					Dim curIndex As Integer = vwr.Images.CurrentImageIndex

					vwr.Images.CurrentImageIndex = PrinterSettings1.FromPage - 1

					pDoc.Print()

					vwr.Images.CurrentImageIndex = curIndex
					vwr.ResumeLayout()
				End If
			ElseIf TypeOf (uxViewerPageView.SelectedPage.Controls(0)) Is WebBrowser Then
				Dim wb As WebBrowser = TryCast(uxViewerPageView.SelectedPage.Controls(0), WebBrowser)
				wb.ShowPrintDialog()
			Else
				' The Using block disposes the ServerTextControl on every exit, including an
				' exception while loading or printing the message.
				Using _textControl As New ServerTextControl

					_textControl.Create()

					_textControl.Clear()
					_textControl.PageMargins.Left = 50
					_textControl.PageMargins.Right = 50
					_textControl.PageMargins.Top = 50
					_textControl.PageMargins.Bottom = 50

					_textControl.Font = New Font("Segoe UI", 14)

					' The branch's e-mail name becomes the first line of the printout, above the
					' rule and header table.
					_textControl.Selection.Text = _currentBranch.EmailFriendlyName & vbCrLf

					' create the table with 1 column and 1 row
					_textControl.Tables.Add(1, 1, 50)

					' get the table from the table list
					Dim tableHR As Table = _textControl.Tables.GetItem(50)

					' The single cell's top border is drawn as a black horizontal rule below the
					' branch line.
					Dim row As TableRow = tableHR.Rows(0)
					row.CellFormat.TopBorderColor = Color.Black
					row.CellFormat.TopBorderWidth = 10

					Dim modifiedFileNo As String = welteTix.HelperFunctions.ValidFileName(_fileNo)
					' Messages are looked up in the archive folder named after the sanitized file
					' number, or in its Downloads subfolder when documents are kept in the cloud.
					Dim filePath As String = _dataPaths.ArchivedDocumentsPath + modifiedFileNo + "\"

					If _docsInCloud Then
						filePath = _dataPaths.ArchivedDocumentsPath + modifiedFileNo & "\Downloads\"
					End If

					If Not Directory.Exists(filePath) Then
						Directory.CreateDirectory(filePath)
					End If

					Dim msg As New MailBee.Mime.MailMessage

					' Only the ".eml" extension, in any case, is loaded directly; every other file
					' is converted from the Outlook message format.
					If Path.GetExtension(uxViewerPageView.SelectedPage.Text).ToLower = ".eml" Then
						msg.LoadMessage(filePath + uxViewerPageView.SelectedPage.Text)
					Else
						Dim msgConverter As New MsgConvert("YOUR_MAILBEE_LICENSE_KEY")
						msg = msgConverter.MsgToMailMessage(filePath + uxViewerPageView.SelectedPage.Text)
					End If

					' The header table has one row per label, From, Sent, To, Subject and
					' Attachments, plus a Cc row only when the message has Cc addresses.
					Dim counter As Integer = 5
					If msg.Cc.Count <> 0 Then
						counter = 6
					End If

					_textControl.Tables.Add(counter, 2, 51)

					Dim table As Table = _textControl.Tables.GetItem(51)

					' set the desired cell width
					table.Columns(0).Width = 1440
					' Widths are in twips: 1440 gives a one-inch label column and 9360 a 6.5-inch
					' value column.
					table.Columns(1).Width = 9360

					' Despite its name, numCol counts table rows; GetItem takes the row first and
					' the column second, both starting at 1.
					Dim numCol As Integer = 0
					Dim cell As TableCell

					numCol += 1

					cell = table.Cells.GetItem(numCol, 1)

					' Moving the selection to the cell's start makes the following font size and
					' bold settings apply where the cell text is written.
					_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					_textControl.Selection.Bold = True

					'Add text in cell of first row and first column
					cell.Text = "From:"
					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 1)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					_textControl.Selection.Bold = True

					cell.Text = "Sent:"
					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 1)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					_textControl.Selection.Bold = True

					cell.Text = "To:"

					' The Cc row is filled only under the same condition that gave the table its
					' sixth row, which keeps labels and values on matching rows.
					If msg.Cc.Count > 0 Then
						cell = Nothing

						numCol += 1
						cell = table.Cells.GetItem(numCol, 1)

						_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

						'Set font size of selected text
						_textControl.Selection.FontSize = 200
						_textControl.Selection.Bold = True

						cell.Text = "Cc:"

					End If

					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 1)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					_textControl.Selection.Bold = True

					cell.Text = "Subject:"
					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 1)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 1).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					_textControl.Selection.Bold = True

					cell.Text = "Attachments:"
					' The row counter goes back to 0 so the value column is filled from the first
					' row in the same label order.
					numCol = 0

					cell = Nothing
					numCol += 1
					cell = table.Cells.GetItem(numCol, 2)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200

					'Add text in cell of first row and second column
					cell.Text = msg.From.Email
					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 2)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200


					' When the message has no sent date (DateTime.MinValue), its Date header is
					' shown instead.
					If msg.DateSent = DateTime.MinValue Then
						cell.Text = msg.Date.ToLongDateString
					Else
						cell.Text = msg.DateSent.ToLongDateString
					End If


					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 2)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200
					Dim emailTo As String = String.Empty
					For Each address As EmailAddress In msg.To
						' Each address is followed by "; ", so the To and Cc cells end with a
						' trailing separator.
						emailTo += address.Email & "; "
					Next
					cell.Text = emailTo

					If msg.Cc.Count > 0 Then
						cell = Nothing

						numCol += 1
						cell = table.Cells.GetItem(numCol, 2)

						_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

						'Set font size of selected text
						_textControl.Selection.FontSize = 200
						Dim emailCc As String = String.Empty
						For Each address As EmailAddress In msg.Cc
							emailCc += address.Email & "; "
						Next
						cell.Text = emailCc

					End If

					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 2)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200

					cell.Text = msg.Subject

					Dim attachments As String = String.Empty
					For Each att As Attachment In msg.Attachments
						' Only attachments whose SavedAs is empty are listed. The final "; " is
						' removed by cutting at the last semicolon, so "a.pdf; b.doc; " becomes
						' "a.pdf; b.doc".
						If att.SavedAs = String.Empty Then
							attachments = attachments + att.Filename + "; "
						End If
					Next
					If attachments <> String.Empty Then
						attachments = attachments.Substring(0, attachments.LastIndexOf(";"))
					End If

					cell = Nothing

					numCol += 1
					cell = table.Cells.GetItem(numCol, 2)

					_textControl.Selection.Start = table.Cells.GetItem(numCol, 2).Start - 1

					'Set font size of selected text
					_textControl.Selection.FontSize = 200

					cell.Text = attachments

					' The selection moves to the end of the text so the blank lines and appended
					' body follow the header table.
					_textControl.Selection.Start = _textControl.Text.Length
					_textControl.Selection.Text = vbCrLf & vbCrLf & vbCrLf

					' A TextControl named uxEmail must exist under the selected tab. Find returns an
					' empty array otherwise, and indexing it throws.
					Dim tc As TextControl = TryCast((uxViewerPageView.SelectedPage.Controls.Find("uxEmail", True)(0)), TextControl)
					Dim data As Byte() = Nothing
					' The body is moved as RTF bytes so its formatting is kept when appended to
					' the off-screen control.
					tc.Save(data, StreamType.RichTextFormat)

					_textControl.Append(data, StreamType.RichTextFormat, AppendSettings.KeepSourceFormatting)

					' PrintRange is not set here, so the dialog opens with the default range, and
					' the preset span covers every page of the built document.
					Dim printerSettings As New Printing.PrinterSettings
					printerSettings.Copies = CType(1, Short)
					printerSettings.FromPage = 1
					printerSettings.MaximumPage = _textControl.Pages
					printerSettings.MinimumPage = 1
					printerSettings.ToPage = _textControl.Pages

					Dim PrinterSettings1 As Printing.PrinterSettings = welteTix.HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)
					If PrinterSettings1 IsNot Nothing Then
						_textControl.FormattingPrinter = PrinterSettings1.PrinterName
						Dim pDoc As New PrintDocument
						pDoc.PrinterSettings = PrinterSettings1
						pDoc.DocumentName = uxViewerPageView.SelectedPage.Text
						_textControl.Print(pDoc)
					End If
				End Using
			End If
		End If
	End Sub

#End Region ' Private Methods


End Class
