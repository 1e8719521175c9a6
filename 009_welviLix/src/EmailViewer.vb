' Hosts an email viewer control and offers printing plus three email-form actions for one stored
' message. The constructor only stores the file number, client number, cloud flag, data paths and
' email file name; Load builds the viewer from them, and each button handler reads the same
' fields. Printing rebuilds the message in a server text control: a branch name heading, a rule, a
' header table filled from the message file, then the body copied from the "uxEmail" text control,
' before the user picks a printer.
Imports System.IO
Imports MailBee.Mime
Imports Telerik.WinControls.UI
Imports welteTix

Public Class EmailViewer

    ''' <summary>
    ''' These fields are set once in the constructor and are only read afterwards, by Load, the
    ''' print handler and the three email-form handlers.
    ''' </summary>
    Private _fileNo As String = String.Empty
    Private _docsInCloud As Boolean = False
    Private _clientNo As String = String.Empty
    Private _dataPaths As DataPaths = Nothing
    Private _emailFile As String = String.Empty

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist before the fields are stored;
    ''' nothing here touches them.
    ''' </summary>
    Public Sub New(ByVal fileNo As String, ByVal docsInCloud As Boolean, ByVal clientNo As String, ByVal dataPaths As DataPaths, ByVal emailFile As String)
        InitializeComponent()

        _fileNo = fileNo
        _docsInCloud = docsInCloud
        _dataPaths = dataPaths
        _clientNo = clientNo
        _emailFile = emailFile
    End Sub

    ''' <summary>
    ''' Stays Nothing until the form's Load event fires.
    ''' </summary>
    Private viewer As EmailUserControl = Nothing

    Private Sub EmailViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The database path, not the archive path, is passed to the viewer; the print handler
        ' resolves the archive folder on its own.
        viewer = New EmailUserControl(_clientNo, _fileNo, _dataPaths.DatabasesPath, _docsInCloud, _emailFile)

        viewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(viewer)
        ' Bringing the docked control to the front of the z-order makes it dock last, so it fills
        ' only the space left over by other docked controls.
        viewer.BringToFront()
    End Sub

    Private Sub uxPrintEmail_Click(sender As Object, e As EventArgs) Handles uxPrintEmail.Click
        ' The Using block disposes the server text control even when loading the message or
        ' printing throws.
        Using server As New TXTextControl.ServerTextControl
            server.Create()

            server.Clear()
            server.PageMargins.Left = 50
            server.PageMargins.Right = 50
            server.PageMargins.Top = 50
            server.PageMargins.Bottom = 50
            server.Font = New Font("Segoe UI", 14)
            server.Selection.Text = MainForm1.branchCurrent.EmailFriendlyName & vbNewLine

            ' A one-cell table with a black top border acts as a horizontal rule under the branch
            ' name; 50 is the ID that the next line uses to fetch it back.
            server.Tables.Add(1, 1, 50)
            Dim tblRow As TXTextControl.TableRow = server.Tables(50).Rows(0)
            tblRow.CellFormat.TopBorderColor = Color.Black
            tblRow.CellFormat.TopBorderWidth = 10

            'convert the email to MailMessage so we can find all pertinant information
            Dim fileNoCleaned = HelperFunctions.ValidFileName(_fileNo)
            ' The message file is expected in the archive folder for the cleaned file number, or
            ' in its Downloads subfolder when documents live in the cloud. Only the file name part
            ' of _emailFile is used, so any folder it carries is ignored.
            Dim directoryPath = _dataPaths.ArchivedDocumentsPath & fileNoCleaned & "\"
            If (_docsInCloud) Then directoryPath = _dataPaths.ArchivedDocumentsPath & fileNoCleaned & "\Downloads\"
            If (Not Directory.Exists(directoryPath)) Then Directory.CreateDirectory(directoryPath)

            Dim msg As New MailBee.Mime.MailMessage
            ' Only an .eml extension, compared case-insensitively, is loaded directly; any other
            ' extension goes through the Outlook MSG converter.
            If (Path.GetExtension(_emailFile).ToLower = ".eml") Then
                msg.LoadMessage(directoryPath & Path.GetFileName(_emailFile))
            Else
                msg = New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY").MsgToMailMessage(directoryPath & Path.GetFileName(_emailFile))
            End If

            ' One row per label: From, Sent, To, Subject and Attachments make five, and a sixth is
            ' added for Cc only when the message has Cc recipients. The row count must match the
            ' labels below, or GetItem would reach past the last row.
            Dim tblRows As Integer = 5
            If (msg.Cc.Count <> 0) Then tblRows = 6
            server.Tables.Add(tblRows, 2, 51)
            Dim tbl As TXTextControl.Table = server.Tables(51)
            ' The label column is 1440 wide and the value column 9360, so values get six and a
            ' half times the room of labels.
            tbl.Columns(0).Width = 1440
            tbl.Columns(1).Width = 9360
            ' Rows are addressed from 1, so the counter starts at 0 and is incremented before each
            ' use; column 1 takes the labels in this pass.
            Dim intRow As Integer = 0
            intRow += 1
            Dim tblCell As TXTextControl.TableCell = tbl.Cells.GetItem(intRow, 1)
            ' Moving the selection into the cell before setting size and bold makes those settings
            ' apply to the text assigned to the cell.
            server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            tblCell.Text = "From:"

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 1)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            tblCell.Text = "Sent:"

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 1)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            tblCell.Text = "To:"

            If (msg.Cc.Count > 0) Then
                tblCell = Nothing
                intRow += 1
                tblCell = tbl.Cells.GetItem(intRow, 1)
                server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
                server.Selection.FontSize = 200
                server.Selection.Bold = True
                tblCell.Text = "Cc:"
            End If

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 1)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            tblCell.Text = "Subject:"

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 1)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            tblCell.Text = "Attachments:"

            ' The counter is reset so the second pass fills column 2 in the same row order,
            ' including the optional Cc row.
            intRow = 0
            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 2)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
            server.Selection.FontSize = 200
            tblCell.Text = msg.From.Email

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 2)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
            server.Selection.FontSize = 200
            ' Comparing a Date with Nothing tests for its default value, so a message without a
            ' sent date falls back to msg.Date.
            If (msg.DateSent = Nothing) Then
                tblCell.Text = msg.Date.ToLongDateString
            Else
                tblCell.Text = msg.DateSent.ToLongDateString
            End If

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 2)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
            server.Selection.FontSize = 200
            Dim toText As String = String.Empty
            ' Each To address is followed by "; ", and the trailing separator is kept; the Cc list
            ' below does the same.
            For Each email As MailBee.Mime.EmailAddress In msg.To
                toText &= email.Email & "; "
            Next
            tblCell.Text = toText
            If (msg.Cc.Count > 0) Then
                tblCell = Nothing
                intRow += 1
                tblCell = tbl.Cells.GetItem(intRow, 2)
                server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
                server.Selection.FontSize = 200
                Dim ccText As String = String.Empty
                For Each email As MailBee.Mime.EmailAddress In msg.Cc
                    ccText &= email.Email & "; "
                Next
                tblCell.Text = ccText
            End If

            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 2)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
            server.Selection.FontSize = 200
            tblCell.Text = msg.Subject

            Dim allAttachments As String = String.Empty
            ' Only attachments whose SavedAs is empty are listed. The separator after the last
            ' name is cut at the last ';', so "a.pdf; b.doc; " becomes "a.pdf; b.doc".
            For Each att As Attachment In msg.Attachments
                If (att.SavedAs = String.Empty) Then allAttachments &= att.Filename & "; "
            Next
            If (allAttachments <> String.Empty) Then allAttachments = allAttachments.Substring(0, allAttachments.LastIndexOf(";"))
            tblCell = Nothing
            intRow += 1
            tblCell = tbl.Cells.GetItem(intRow, 2)
            server.Selection.Start = tbl.Cells.GetItem(intRow, 2).Start - 1
            server.Selection.FontSize = 200
            tblCell.Text = allAttachments

            ' The body starts three line breaks below the end of the header table.
            server.Selection.Start = server.Text.Length
            server.Selection.Text = vbNewLine & vbNewLine & vbNewLine

            ' Controls.Find searches nested controls too, so this reaches the "uxEmail" text
            ' control wherever it sits inside the form, and takes the first match.
            Dim emailContent As TXTextControl.TextControl = TryCast(Me.Controls.Find("uxEmail", True)(0), TXTextControl.TextControl)
            Dim tx() As Byte = Nothing
            emailContent.Save(tx, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
            ' The body is moved as bytes in the internal Unicode format and appended after the
            ' header, keeping the body's section settings.
            server.Append(tx, TXTextControl.BinaryStreamType.InternalUnicodeFormat, TXTextControl.AppendSettings.KeepSectionSettings)

            Dim printDocument As Drawing.Printing.PrinterSettings = New Drawing.Printing.PrinterSettings()
            printDocument.Copies = 1
            printDocument.FromPage = 1
            ' The page range covers every page of the combined header and body.
            printDocument.MaximumPage = server.Pages
            printDocument.MinimumPage = 1
            printDocument.ToPage = server.Pages
            Dim selectedPrinter = HelperFunctions.ShowPrinterDialog(Me, printDocument, False)
            ' Nothing is printed when no printer settings come back from the dialog.
            If (selectedPrinter IsNot Nothing) Then
                ' The layout is formatted for the chosen printer before Print runs, so page breaks
                ' match that printer.
                server.FormattingPrinter = selectedPrinter.PrinterName

                Dim pd As New Drawing.Printing.PrintDocument()
                pd.PrinterSettings = selectedPrinter
                ' The print job is named after the email file.
                pd.DocumentName = Path.GetFileName(_emailFile)
                server.Print(pd)
            End If
        End Using
    End Sub

    Private Sub uxEmailForward_Click(sender As Object, e As EventArgs) Handles uxEmailForward.Click
        Dim _ccData As New ccData
        Dim varDocuments() As String = Nothing

        ' The forward, reply and resend handlers make the same call and differ only in the integer
        ' argument: 3 here, 2 for reply and 1 for resend. The document array is Nothing and the
        ' last three string arguments are empty.
        _ccData.ShowEmailForms(varDocuments, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, _emailFile, 3, False, "", "", "")
    End Sub

    Private Sub uxEmailReply_Click(sender As Object, e As EventArgs) Handles uxEmailReply.Click
        Dim _ccData As New ccData
        Dim varDocuments() As String = Nothing

        _ccData.ShowEmailForms(varDocuments, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, _emailFile, 2, False, "", "", "")
    End Sub

    Private Sub uxEmailResend_Click(sender As Object, e As EventArgs) Handles uxEmailResend.Click
        Dim _ccData As New ccData
        Dim varDocuments() As String = Nothing

        _ccData.ShowEmailForms(varDocuments, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm1.personalOptions.MRUCompany, _docsInCloud, _emailFile, 1, False, "", "", "")
    End Sub
End Class
