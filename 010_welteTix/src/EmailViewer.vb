' Shows one archived email for a case file in a form and lets the user print, forward, reply to or
' resend it. The constructor stores the file, client, path and branch context, and the Load
' handler passes most of it to an EmailUserControl that fills the form. Printing builds a new
' document from scratch. It holds a branch heading, then a header table of sender, date,
' recipients, subject and attachments read from the .eml or .msg file, then the body copied from
' the "uxEmail" text control found among the form's children. The three email buttons pass the
' same context to ccData.ShowEmailForms, each with a different EmailType.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports System.IO
Imports MailBee.Mime
Imports MailBee.Outlook
Imports MailBee.ImapMail
Imports System.Drawing.Printing


Public Class EmailViewer
    ''' <summary>
    ''' These read-only fields are set once in the constructor and then shared by the load, print
    ''' and email handlers.
    ''' </summary>
    Private ReadOnly _fileNo As String = String.Empty
    Private ReadOnly _docsInCloud As Boolean = False
    Private ReadOnly _clientNo As String = String.Empty
    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _emailFile As String = String.Empty
    Private ReadOnly _currentBranch As dalreZa.Branches.Branch = Nothing

    Private viewer As EmailUserControl = Nothing

    Sub New(fileNo As String, docsInCloud As Boolean, clientNo As String, dataPath As String, emailFile As String, currentBranch As dalreZa.Branches.Branch)
        InitializeComponent()
        _fileNo = fileNo
        _docsInCloud = docsInCloud
        _dataPath = dataPath
        _clientNo = clientNo
        _emailFile = emailFile
        _currentBranch = currentBranch
    End Sub

    Private Sub EmailViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Bringing the docked control to the front makes it dock last, so Fill takes only the
        ' space left over by any other docked controls.
        Dim viewer As New EmailUserControl(_clientNo, _fileNo, _dataPath, _docsInCloud, _emailFile)
        viewer.Dock = DockStyle.Fill
        Me.Controls.Add(viewer)
        viewer.BringToFront()
    End Sub

    Private Sub uxPrintEmail_Click(sender As Object, e As EventArgs) Handles uxPrintEmail.Click
        ' The off-screen text control builds the whole print document and is disposed when
        ' printing ends or fails.
        Using server As New ServerTextControl
            server.Create
            server.Clear
            server.PageMargins.Left = 50
            server.PageMargins.Right = 50
            server.PageMargins.Top = 50
            server.PageMargins.Bottom = 50
            server.Font = New Font("Segoe UI", 14)
            server.Selection.Text = _currentBranch.EmailFriendlyName & vbCrLf

            ' This one-cell table, with ID 50, is used only for its thick black top border, which
            ' draws a rule under the branch heading.
            server.Tables.Add(1, 1, 50)
            Dim theHeaderTable As TableRow = server.Tables.GetItem(50).Rows(0)
            theHeaderTable.CellFormat.TopBorderColor = Color.Black
            theHeaderTable.CellFormat.TopBorderWidth = 10

            Dim ValidFileName = HelperFunctions.ValidFileName(_fileNo)
            ' Archived files sit in a folder named after the sanitised file number; when documents
            ' are kept in the cloud, the local copy is read from its Downloads subfolder instead.
            Dim directoryPath = _dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName & "\"
            If _docsInCloud then directoryPath = _dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName & "\Downloads\"

            ' Creating the folder only ensures it exists; the load below still expects the email
            ' file to be present there.
            If Not Directory.Exists(directoryPath) Then
                Directory.CreateDirectory(directoryPath)
            End If

            Dim email As New MailMessage()
            ' The extension check ignores case; any extension other than .eml is treated as an
            ' Outlook message and converted to a MailMessage.
            If Path.GetExtension(_emailfile).ToLower = ".eml" Then
                email.LoadMessage(directoryPath & Path.GetFileName(_emailfile))
            Else
                Dim objConverter As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY") 'sets up the MsgConvert Object
                email = objConverter.MsgToMailMessage(directoryPath & Path.GetFileName(_emailfile))
            End If

            ' There is one row each for From, Sent, To, Subject and Attachments, plus a Cc row
            ' only when there are Cc recipients. For example, two Cc addresses give six rows, with
            ' Cc on row 4 and Subject on row 5.
            Dim rowCount = 5
            If email.Cc.Count <> 0 then
                rowCount = 6
            End If
            server.Tables.Add(rowCount, 2, 51)
            Dim theTable As Table = server.Tables.GetItem(51)
            ' Widths are in twips, so the label column is one inch and the value column six and a
            ' half inches.
            theTable.Columns(0).Width = 1440
            theTable.Columns(1).Width = 9360

            ' theCount is the one-based row index. It walks down column 1 writing labels, then is
            ' reset and walks down column 2 writing values in the same order, so both passes must
            ' skip or include the Cc row together.
            Dim theCount As Integer = 0
            theCount += 1
            Dim theCell As TXTextControl.TableCell = theTable.Cells.GetItem(theCount, 1)
            ' set the cursor inside the upper left cell of the table
            server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            theCell.Text = "From:"
            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 1)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            theCell.Text = "Sent:"
            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 1)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            theCell.Text = "To:"
            ' The Cc label is written only under the same condition that added the sixth row, so
            ' it keeps the rows aligned.
            If email.Cc.Count > 0 Then
                theCell = Nothing
                theCount += 1
                theCell = theTable.Cells.GetItem(theCount, 1)
                server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
                server.Selection.FontSize = 200
                server.Selection.Bold = True
                theCell.Text = "Cc:"
            End if
            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 1)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            theCell.Text = "Subject:"

            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 1)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 1).Start - 1
            server.Selection.FontSize = 200
            server.Selection.Bold = True
            theCell.Text = "Attachments:"

            ' The row index starts again at 1 for the value column.
            theCount = 0
            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 2)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
            server.Selection.FontSize = 200
            theCell.Text = email.From.Email

            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 2)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
            server.Selection.FontSize = 200
            ' A Date compared with Nothing is its default value, so a message with no sent date
            ' falls back to its Date header.
            If email.DateSent = Nothing Then
                theCell.Text = email.Date.ToLongDateString
            Else
                theCell.Text = email.DateSent.ToLongDateString
            End If

            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 2)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
            server.Selection.FontSize = 200
            Dim emailAddresses As String = String.Empty
            ' Each address gets a trailing "; ", so two recipients print as "a@x; b@y; ", with the
            ' final separator left in place.
            For Each toAddress As EmailAddress In email.To
                emailAddresses &= toAddress.Email & "; "
            Next

            theCell.Text = emailAddresses

            If email.Cc.Count > 0 Then
                theCell = Nothing
                theCount += 1
                theCell = theTable.Cells.GetItem(theCount, 2)
                server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
                server.Selection.FontSize = 200
                Dim ccEmailAddresses As String = String.Empty
                For Each ccAddress As EmailAddress In email.Cc
                    ccEmailAddresses &= ccAddress.Email & "; "
                Next

                theCell.Text = ccEmailAddresses
            End If

            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 2)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
            server.Selection.FontSize = 200
            ' Put the text into the cell.
            theCell.Text = email.Subject

            Dim theAttachments As String = String.Empty
            For Each theAttachment As Attachment In email.Attachments
                ' Only attachments with an empty SavedAs value are listed.
                If theAttachment.SavedAs = String.Empty Then
                    theAttachments &= theAttachment.Filename & "; "
                End If
            Next
            If theAttachments <> String.Empty Then
                ' Cutting at the last semicolon removes the trailing separator. For example,
                ' "a.pdf; b.doc; " becomes "a.pdf; b.doc".
                theAttachments = theAttachments.Substring(0, theAttachments.LastIndexOf(";"))
            End If

            theCell = Nothing
            theCount += 1
            theCell = theTable.Cells.GetItem(theCount, 2)
            server.Selection.Start = theTable.Cells.GetItem(theCount, 2).Start - 1
            server.Selection.FontSize = 200
            ' Put the text into the cell.
            theCell.Text = theAttachments

            ' The caret moves to the end of the document, after the table, so blank lines separate
            ' the header from the body.
            server.Selection.Start = server.Text.Length
            server.Selection.Text = vbCrLf & vbCrLf & vbCrLf
            ' The search covers all nested controls and takes the first match, which is cast to a
            ' TextControl. Printing therefore depends on the hosted viewer having loaded a control
            ' named uxEmail.
            Dim ucRichTextBox As TextControl = TryCast(Me.Controls.Find("uxEmail", True)(0), TextControl)
            Dim binary() As Byte = Nothing
            ' The body is saved in Word format and appended as a new section, so it keeps its own
            ' section settings after the header.
            ucRichTextBox.Save(binary, BinaryStreamType.MSWord)
            server.Append(binary, BinaryStreamType.MSWord, AppendSettings.StartWithNewSection)

            ' The dialog's page range is preset to every page of the composed document.
            Dim printerSettings As New PrinterSettings With {.Copies = 1, .FromPage = 1, .MaximumPage = server.Pages, .MinimumPage = 1, .ToPage = server.Pages}
            Dim theSettings As PrinterSettings = HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)

            ' Printing happens only when the helper returns settings. The formatting printer is
            ' set first so the layout matches the chosen printer.
            If theSettings IsNot Nothing Then
                server.FormattingPrinter = theSettings.PrinterName
                Dim document As New PrintDocument()
                document.PrinterSettings = theSettings
                document.DocumentName = Path.GetFileName(_emailfile)
                server.Print(document)
            End If


        End Using
    End Sub

    Private Sub uxEmailForward_Click(sender As Object, e As EventArgs) Handles uxEmailForward.Click
        Dim theData As New ccData
        Dim theAttachments() As String = Nothing
        ' Forward, reply and resend pass the same file and branch context, differing only in
        ' EmailType, with no preselected attachments.
        Call theData.ShowEmailForms(theAttachments, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, _emailfile, EmailType.Forward, False, "", "", "")
    End Sub

    Private Sub uxEmailReply_Click(sender As Object, e As EventArgs) Handles uxEmailReply.Click
        Dim theData As New ccData
        Dim theAttachments() As String = Nothing
        Call theData.ShowEmailForms(theAttachments, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, _emailfile, EmailType.Reply, False, "", "", "")
    End Sub

    Private Sub uxEmailResend_Click(sender As Object, e As EventArgs) Handles uxEmailResend.Click
        Dim theData As New ccData
        Dim theAttachments() As String = Nothing
        Call theData.ShowEmailForms(theAttachments, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, _emailfile, EmailType.Resend, False, "", "", "")
    End Sub
End Class
