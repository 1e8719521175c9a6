' Lets a user send a text message about the current file to phone numbers taken from the file's
' records or typed by hand, with an optional local or cloud attachment, and can record what was
' sent as a file note. On load the form reads the file's master, buyer/seller and property records
' into the shared FileInfo.Instance. It then fills the labels and the checkable phone list, and
' asks the web service whether the client has documents in the cloud. The two browse handlers set
' txtAttachFile and selectedDocs, which the send handler reads to decide how the attachment goes
' into the request. After a successful send, those fields and the phone checks are reset. The send
' handler relies on the load handler having set FileInfo.Instance.IsCloudClient.
Imports TXTextControl
Imports Telerik.WinControls.UI
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports CALMENO.DAL.EDMX

Public Class SpeedText

    ''' <summary>
    ''' Filled on load from the client number and passed to the template picker; it holds zero until
    ''' load runs.
    ''' </summary>
    Public ClientID As Integer
    ''' <summary>
    ''' Documents picked in the cloud dialog, of which only element 0 is used. It is set to Nothing
    ''' when a local file is browsed or a send succeeds, which makes btnSend_Click read the
    ''' attachment from disk.
    ''' </summary>
    Dim selectedDocs As List(Of Document)

    ''' <summary>
    ''' Handles both send buttons, and only btnSend also writes a file note. Steps run in order:
    ''' check the message, build the request, pack any attachment, require a recipient, post, then
    ''' record the note and reset the form. Each failure writes red text to ErrMessage and returns
    ''' before anything later runs.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click, btnSendNoFileNotes.Click
        Dim docPath As String = String.Empty
        Dim btnsender As RadButton = CType(sender, RadButton)
        Dim sendMsgReq = New CALMENO.DAL.EDMX.Models.SendMessageRequest() With {.SendToPhoneNumbers = New List(Of String)}
        ' Blank input stops here, but a message of only whitespace passes this check.
        If (txtMessage.Text Is String.Empty OrElse String.IsNullOrEmpty(txtMessage.Text)) Then
            ErrMessage.Text = "Please enter a message"
            ErrMessage.ForeColor = System.Drawing.Color.Red
            Return
        End If
        With sendMsgReq
            .fileExtn = ""
            .ImageBase64 = ""
            .SendToPhoneNumbers = New List(Of String)
            .SaveasTemplate = chkSaveMsgTemplate.Checked
            ' Only checked items are used, and each item's Value is the digits-only number bound
            ' on load.
            For Each vitem In radPhoneList.Items
                If vitem.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                    Dim itemText As String = vitem.Value
                    .SendToPhoneNumbers.Add(itemText)
                End If
            Next
            ' Typed numbers are read only when the box holds at least 10 characters. Entries are
            ' split on ';' and blank ones dropped. Then every number in the list, checked ones
            ' included, has its non-digits stripped, so '(123) 456-7890' becomes '1234567890'.
            If String.IsNullOrEmpty(txtOtherPhone.Text) = False AndAlso txtOtherPhone.Text.Length >= 10 Then
                .SendToPhoneNumbers.AddRange(txtOtherPhone.Text.Split(";").Where(Function(i) Not i.Trim() = ""))
                .SendToPhoneNumbers = .SendToPhoneNumbers.Select(Function(i) Regex.Replace(i, "[^0-9]", "").Trim()).ToList()
            End If


            .UserID = ccBranch.BrariZaUser
            .ClientNumber = FileInfo.Instance.ClientNo
            .Message = txtMessage.Text
            ' The note-less button sends an empty file number.
            If btnsender.Name = "btnSendNoFileNotes" Then
                .fileNo = String.Empty
            Else
                .fileNo = FileInfo.Instance.CurrentFileNo

            End If
            If (txtAttachFile.Text IsNot Nothing AndAlso Not txtAttachFile.Text = String.Empty) Then
                ' The extension is the text after the last dot, lower-cased, so 'scan.Final.PDF'
                ' gives 'pdf'. A name with no dot leaves fileExtn empty.
                Dim exts As String() = txtAttachFile.Text.Split(".")
                If exts.Length >= 2 Then
                    .fileExtn = exts(exts.Length - 1).ToLower()
                End If
                docPath = txtAttachFile.Text

                ' Cloud documents are used only when load flagged the client as cloud and a cloud
                ' document is still selected. Browsing a local file clears selectedDocs, so the
                ' local branch runs then.
                If FileInfo.Instance.IsCloudClient AndAlso selectedDocs IsNot Nothing AndAlso selectedDocs.Count > 0 Then
                    'send the selected documents
                    If txtAttachFile.Text.EndsWith(".txt") Then
                        .Message = txtMessage.Text.Trim() + System.Environment.NewLine + System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(selectedDocs(0).documentBase64))
                    Else
                        .ImageBase64 = selectedDocs(0).documentBase64
                    End If
                Else
                    ' A local text file is read and appended to the message in the same way, and
                    ' any other file is sent as Base64 bytes in ImageBase64.
                    If (txtAttachFile.Text.EndsWith(".txt")) Then
                        .Message = txtMessage.Text.Trim() + System.Environment.NewLine + System.IO.File.ReadAllText(txtAttachFile.Text)
                    Else
                        Try
                            .ImageBase64 = Convert.ToBase64String(System.IO.File.ReadAllBytes(txtAttachFile.Text))
                        Catch ex As Exception
                            ErrMessage.Text = "Error reading the attachment - " + txtAttachFile.Text
                            ErrMessage.ForeColor = Color.Red
                            Exit Sub
                        End Try
                    End If
                End If
            End If

        End With


        ' Recipients are checked only after the attachment has been packed, so a read error on the
        ' attachment is reported first.
        If sendMsgReq.SendToPhoneNumbers.Count = 0 Then
            ErrMessage.Text = "Please Select atleast one phone number to send the message to"
            ErrMessage.ForeColor = Color.Red
            Exit Sub
        End If


        ' The request is posted as JSON and the reply is parsed as a Response. If success is
        ' false, the service's errormessage is shown and both the note and the reset are skipped.
        Dim respTextMessage = JsonConvert.DeserializeObject(Of CALMENO.DAL.EDMX.Models.Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "TextService/SendMessage", JsonConvert.SerializeObject(sendMsgReq)))
        If Not respTextMessage.success Then
            ErrMessage.Text = respTextMessage.errormessage
            ErrMessage.ForeColor = Color.Red
            Exit Sub
        End If

        ' --Create a record of the text in file notes
        If btnsender.Name = "btnSend" Then

            ' One timestamp feeds the note key, the header line and the archive file name, so all
            ' three match.
            Dim dtCurrDT As DateTime = DateTime.Now
            Dim noteDal As New CALMENO.BLL.FileNoteBLL(dataPath.DatabasesPath, dbEngine)

            Dim fnoteInfo As New CALMENO.DAL.EDMX.Models.FileNotes()
            fnoteInfo.NOTETYPE = "NOTE"
            ' The key is yyyyMMddHHmmss followed by the user in parentheses, with a space before
            ' the closing one, as in 'yyyyMMddHHmmss(user )'.
            fnoteInfo.KEY = dtCurrDT.ToString("yyyyMMdd") + dtCurrDT.ToString("HHmmss") + "(" + ccBranch.BrariZaUser + " )"
            fnoteInfo.NOTEDESC = "Speed Text"
            ' The note lists the recipients comma-separated and the final message, which already
            ' includes any appended text-file content.
            fnoteInfo.TEXT = "To: " + String.Join(",", sendMsgReq.SendToPhoneNumbers.ToArray()) + System.Environment.NewLine + "Message: " + sendMsgReq.Message
            If docPath IsNot String.Empty Then
                fnoteInfo.TEXT &= (System.Environment.NewLine + " Document: " + docPath)
            End If

            ' The note goes either to an archive file built in _textControl or to the database
            ' through FileNoteBLL, never both.
            If ccApp.SaveNotesAsFile Then
                ' The control's content is replaced with a header of date, 12-hour time and user
                ' plus a blank line, and the whole header is then made bold.
                _textControl.Text = dtCurrDT.ToString("MM/dd/yyyy @ hh:mm:ss") + " (" + ccBranch.BrariZaUser + ")" + vbNewLine + vbNewLine
                _textControl.Refresh()
                _textControl.SelectAll()
                _textControl.Selection.Bold = True
                _textControl.Selection.Italic = False
                _textControl.Selection.Strikeout = False
                _textControl.Selection.Underline = CType(16912, FontUnderlineStyle)

                ' Collapsing the selection and moving it to the end makes the next insert append
                ' after the header.
                _textControl.Selection.Length = 0
                _textControl.Selection.Start = _textControl.Text.Length


                ' The note is inserted at the end, then reselected by its start and length so that
                ' only the note loses bold.
                Dim nStart As Integer = _textControl.Selection.Start
                Dim textNote As String = fnoteInfo.TEXT
                _textControl.Selection.Text = textNote
                _textControl.Selection.Start = nStart
                _textControl.Selection.Length = textNote.Length
                _textControl.Selection.Bold = False
                _textControl.Selection.Italic = False
                _textControl.Selection.Strikeout = False
                _textControl.Selection.Underline = CType(20992, FontUnderlineStyle)

                'makesure the directory exists 
                If Not System.IO.Directory.Exists(dataPath.DatabasesPath + "ARCHIVE DOCUMENTS\" + FileInfo.Instance.CurrentFileNo.Trim()) Then
                    System.IO.Directory.CreateDirectory(dataPath.DatabasesPath + "ARCHIVE DOCUMENTS\" + FileInfo.Instance.CurrentFileNo.Trim())
                End If

                ' The file is saved as yyyyMMddHHmmss(user)[].sfn. Unlike the database key, there
                ' is no space before the closing parenthesis.
                _textControl.Save(dataPath.DatabasesPath + "ARCHIVE DOCUMENTS\" + FileInfo.Instance.CurrentFileNo.Trim() + "\" + dtCurrDT.ToString("yyyyMMdd") + dtCurrDT.ToString("HHmmss") + "(" + ccBranch.BrariZaUser + ")[].sfn", StreamType.InternalUnicodeFormat)
            Else
                noteDal.AddRecord(fnoteInfo, FileInfo.Instance.CurrentFileNo)
            End If

        End If


        ' Clearing selectedDocs as well as txtAttachFile keeps an earlier cloud document out of
        ' the next send.
        ErrMessage.Text = "Message Sent Successfully!"
        ErrMessage.ForeColor = Color.Green
        txtOtherPhone.Text = ""
        txtMessage.Text = ""
        txtAttachFile.Text = ""
        selectedDocs = Nothing
        radPhoneList.UncheckAllItems()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here. Records are loaded into FileInfo.Instance before the labels and phones
    ''' are built from them, and the cloud check at the end sets IsCloudClient for btnSend_Click.
    ''' </summary>
    Private Sub SpeedText_Load(sender As Object, e As EventArgs) Handles Me.Load


        ErrMessage.Text = ""

        ' ClientID is looked up once per load from the client number and later passed to the
        ' template picker.
        Using brariZa As New welteTix.ccLink.TelteNexClient()
            ClientID = brariZa.GetClientIDByClientNo(FileInfo.Instance.ClientNo)
        End Using


        Dim phones As List(Of Tuple(Of String, String)) = New List(Of Tuple(Of String, String))
        Dim str As New Text.StringBuilder()

        ' Each record set is read for the current file number and kept on the shared
        ' FileInfo.Instance rather than on this form.
        FileInfo.Instance.ccMaster = New CALMENO.BLL.CCMasterBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
        FileInfo.Instance.BSINFO = New CALMENO.BLL.BsInfoBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
        FileInfo.Instance.Properties = New CALMENO.BLL.PropertyBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

        ' Only the first property is shown: the street on one line, then city, state and zip
        ' separated by spaces.
        If FileInfo.Instance.Properties IsNot Nothing AndAlso FileInfo.Instance.Properties.Count > 0 Then
            str.Append(FileInfo.Instance.Properties(0).PROPSTREET).Append(Environment.NewLine)
            str.Append(FileInfo.Instance.Properties(0).PROPCITY).Append(" ").Append(FileInfo.Instance.Properties(0).PROPSTATE).Append(" ").Append(FileInfo.Instance.Properties(0).PROPZIP)
            lblPropertyAddress.Text = str.ToString()
        End If
        lblFileNo.Text = FileInfo.Instance.CurrentFileNo

        With FileInfo.Instance
            ' The prices, the closing date and the whole phone list depend on the master record,
            ' and without it the list stays unbound.
            If (.ccMaster IsNot Nothing) Then
                With .ccMaster
                    If .SALESPRICE IsNot Nothing Then
                        ' The currency format follows the current culture.
                        lblSalesPrice.Text = (.SALESPRICE).Value.ToString("C")
                    End If
                    If .LOANAMOUNT IsNot Nothing Then
                        lblLoanAmount.Text = CDec((.LOANAMOUNT).Value).ToString("C")
                    End If
                End With
                If FileInfo.Instance.ccMaster.CLOSEDATE IsNot Nothing Then
                    Dim closeTime As Date
                    ' CLOSETIME holds HHmmss as a number, so a morning time loses its leading
                    ' zero: 93000 is padded to '093000' and parsed as 09:30:00. A value of 0 or -1
                    ' leaves closeTime at its default midnight, so the label shows 12:00:00 AM.
                    If (FileInfo.Instance.ccMaster.CLOSETIME <> 0) AndAlso (FileInfo.Instance.ccMaster.CLOSETIME <> -1) Then
                        Dim closetimestring = FileInfo.Instance.ccMaster.CLOSETIME?.ToString()
                        If closetimestring.Length < 6 Then
                            closetimestring = "0" + closetimestring
                        End If

                        closeTime = DateTime.ParseExact(closetimestring, "HHmmss", System.Globalization.CultureInfo.InvariantCulture)
                    End If

                    ' The date and time are joined as text and parsed again, and the resulting
                    ' Date is shown in its default string form.
                    lblClosingDate.Text = Date.Parse(FileInfo.Instance.ccMaster.CLOSEDATE.Value.ToString("MM/dd/yyyy") + " " + closeTime.ToString("hh:mm:ss tt"))
                End If
                Dim number = String.Empty
                ' Buyers (BSFLAG 'B') are listed before sellers ('S'). Each party gets at most one
                ' entry, taken from the first of its three phones that is typed 'Cell' and not
                ' empty.
                If FileInfo.Instance.BSINFO IsNot Nothing AndAlso FileInfo.Instance.BSINFO.Count > 0 Then
                    For Each vitem In FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = "B").ToList()
                        'pick the first cell number available
                        If vitem.BSPHONE1TY = "Cell" AndAlso vitem.BSPHONE1 IsNot Nothing AndAlso vitem.BSPHONE1 <> String.Empty Then
                            number = vitem.BSPHONE1
                        ElseIf vitem.BSPHONE2TY = "Cell" AndAlso vitem.BSPHONE2 IsNot Nothing AndAlso vitem.BSPHONE2 <> String.Empty Then
                            number = vitem.BSPHONE2
                        ElseIf vitem.BSPHONE3TY = "Cell" AndAlso vitem.BSPHONE3 IsNot Nothing AndAlso vitem.BSPHONE3 <> String.Empty Then
                            number = vitem.BSPHONE3
                        Else
                            number = String.Empty
                        End If
                        If vitem IsNot Nothing AndAlso number <> String.Empty Then
                            str.Clear()
                            str.Append(vitem.BSNAME)
                            str.Append(" ").Append(number)
                            str.Append(" (Buyer " + vitem.BSORDER.ToString() + ")")
                            ' The label keeps the number as stored, while the value is digits
                            ' only, and a number with no digits adds no entry.
                            number = Regex.Replace(number, "[^0-9]", "")
                            If Not String.IsNullOrEmpty(number) Then
                                phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                            End If
                        End If
                    Next
                    ' Sellers follow the same rule as buyers and are labelled 'Seller' with their
                    ' order.
                    For Each vitem In FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = "S").ToList()
                        'pick the first cell number available
                        If vitem.BSPHONE1TY = "Cell" AndAlso vitem.BSPHONE1 IsNot Nothing AndAlso vitem.BSPHONE1 <> String.Empty Then
                            number = vitem.BSPHONE1
                        ElseIf vitem.BSPHONE2TY = "Cell" AndAlso vitem.BSPHONE2 IsNot Nothing AndAlso vitem.BSPHONE2 <> String.Empty Then
                            number = vitem.BSPHONE2
                        ElseIf vitem.BSPHONE3TY = "Cell" AndAlso vitem.BSPHONE3 IsNot Nothing AndAlso vitem.BSPHONE3 <> String.Empty Then
                            number = vitem.BSPHONE3
                        Else
                            number = String.Empty
                        End If
                        If vitem IsNot Nothing AndAlso number <> String.Empty Then
                            str.Clear()
                            str.Append(vitem.BSNAME)
                            str.Append(" ").Append(number)
                            str.Append(" (Seller " + vitem.BSORDER.ToString() + ") ")
                            number = Regex.Replace(number, "[^0-9]", "")
                            If Not String.IsNullOrEmpty(number) Then
                                phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                            End If
                        End If

                    Next
                End If

                ' Each remaining contact comes from a single phone field on the master record,
                ' added in this order: lender, customer, buyer realtor (RLT2), seller realtor
                ' (RLT1), investor. A field that is Nothing counts as empty and adds no entry.
                number = Regex.Replace(If(FileInfo.Instance.ccMaster.LENDPHONE2, ""), "[^0-9]", "")
                If Not String.IsNullOrEmpty(number) Then
                    str.Clear()
                    str.Append(FileInfo.Instance.ccMaster.LENDNAME)
                    str.Append(" ").Append(FileInfo.Instance.ccMaster.LENDPHONE2)
                    str.Append(" (Lender)")
                    If Not String.IsNullOrEmpty(number) Then
                        phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                    End If
                End If
                number = Regex.Replace(If(FileInfo.Instance.ccMaster.CUSTPHONE2, ""), "[^0-9]", "")
                If Not String.IsNullOrEmpty(number) Then
                    str.Clear()
                    str.Append(FileInfo.Instance.ccMaster.CUSTNAME)
                    str.Append(" ").Append(FileInfo.Instance.ccMaster.CUSTPHONE2)
                    str.Append(" (Customer)")
                    If Not String.IsNullOrEmpty(number) Then
                        phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                    End If
                End If
                number = Regex.Replace(If(FileInfo.Instance.ccMaster.RLT2PHONE2, ""), "[^0-9]", "")
                If Not String.IsNullOrEmpty(number) Then
                    str.Clear()
                    str.Append(FileInfo.Instance.ccMaster.REALTYAGT2)
                    str.Append(" ").Append(FileInfo.Instance.ccMaster.RLT2PHONE2)
                    str.Append(" (Buyer Realtor)")
                    If Not String.IsNullOrEmpty(number) Then
                        phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                    End If
                End If
                number = Regex.Replace(If(FileInfo.Instance.ccMaster.RLT1PHONE2, ""), "[^0-9]", "")
                If Not String.IsNullOrEmpty(number) Then
                    str.Clear()
                    str.Append(FileInfo.Instance.ccMaster.REALTYAGT1)
                    str.Append(" ").Append(FileInfo.Instance.ccMaster.RLT1PHONE2)
                    str.Append(" (Seller Realtor) ")
                    If Not String.IsNullOrEmpty(number) Then
                        phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                    End If
                End If
                number = Regex.Replace(If(FileInfo.Instance.ccMaster.INVTPHONE2, ""), "[^0-9]", "")
                If Not String.IsNullOrEmpty(number) Then
                    str.Clear()
                    str.Append(FileInfo.Instance.ccMaster.INVTNAME)
                    str.Append(" ").Append(FileInfo.Instance.ccMaster.INVTPHONE2)
                    str.Append(" (Investor)")
                    If Not String.IsNullOrEmpty(number) Then
                        phones.Add(New Tuple(Of String, String)(number, str.ToString()))
                    End If
                End If


                ' Item1, the digits-only number, becomes each item's Value, which btnSend_Click
                ' sends; Item2 is the visible label.
                radPhoneList.ValueMember = "Item1"
                radPhoneList.DisplayMember = "Item2"
                radPhoneList.DataSource = phones

            End If
            '--Check if there are any docs in the cloud
            If Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "client/areDocsInCloudForAClient?ClientNo=" + FileInfo.Instance.ClientNo, "") = "true" Then
                FileInfo.Instance.IsCloudClient = True
                btnCloudBrowse.Visible = True
            Else
                FileInfo.Instance.IsCloudClient = False
                btnCloudBrowse.Visible = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Fills a width by Height bitmap with bgcolor and draws txt from the top-left corner without a
    ''' layout rectangle, so text past the edge is cut off. The bitmap is left for the caller to
    ''' dispose.
    ''' </summary>
    Public Function ConvertTextToImage(txt As String, fontname As String, fontsize As Integer, bgcolor As Color, fcolor As Color, width As Integer, Height As Integer) As Bitmap
        Dim bmp As Bitmap = New Bitmap(width, Height)
        Using graphics As Graphics = Graphics.FromImage(bmp)
            Dim font As Font = New Font(fontname, fontsize)
            graphics.FillRectangle(New SolidBrush(bgcolor), 0, 0, bmp.Width, bmp.Height)
            graphics.DrawString(txt, font, New SolidBrush(fcolor), 0, 0)
            graphics.Flush()
            font.Dispose()
            graphics.Dispose()
        End Using

        Return bmp
    End Function

    ''' <summary>
    ''' Draws text in 11-point black on a white 400 by 1000 bitmap, wrapped inside that rectangle
    ''' and trimmed at a word boundary when it overflows. The image is left for the caller to
    ''' dispose.
    ''' </summary>
    Private Function DrawText(
    ByVal text As String,
    ByVal font As String) As System.Drawing.Image
        Dim img As System.Drawing.Image = New Bitmap(1, 1)
        Dim drawing As Graphics = Graphics.FromImage(img)
        Dim myFont As Font = New Font(font, 11)
        Dim width As Integer = 400
        Dim height As Integer = 1000
        Dim stringFormatObj As StringFormat = New StringFormat()
        stringFormatObj.Trimming = StringTrimming.Word

        img.Dispose()
        drawing.Dispose()
        'Adjust for high quality
        img = New Bitmap(width, height)
        drawing = Graphics.FromImage(img)
        drawing.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        drawing.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        drawing.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        drawing.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        drawing.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        'paint the background
        drawing.Clear(Color.White)

        'create a brush for the text
        Dim textBrush As Brush = New SolidBrush(Color.Black)

        drawing.DrawString(text, myFont, textBrush, New RectangleF(0.0F, 0.0F, width, height), stringFormatObj)
        drawing.Save()

        textBrush.Dispose()
        drawing.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' Picks a local attachment. Both earlier selections are cleared first, so a cancelled dialog
    ''' leaves no attachment at all.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim viewerSettings As dalreZa.ViewerOptions = dalreZa.ViewerOptions.GetSettings()
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Allowed Files|*.jpg;*.png;*.jpeg;*.doc;*.docx;*.pdf;*.txt;*.rtf|Image Files|*.jpg;*.png;*.jpeg|Word Documents|*.doc;*.docx;*.rtf|PDF|*.pdf;|Text Files|*.txt;"
        ' The dialog starts in the viewer's import path when one is set, and on the desktop
        ' otherwise.
        If viewerSettings IsNot Nothing AndAlso viewerSettings.ImportPath <> String.Empty Then
            dlg.InitialDirectory = viewerSettings.ImportPath
        ElseIf viewerSettings IsNot Nothing AndAlso viewerSettings.ImportPath = String.Empty Then
            dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        ElseIf viewerSettings Is Nothing Then
            dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        End If
        txtAttachFile.Text = ""
        selectedDocs = Nothing

        If dlg.ShowDialog() = DialogResult.OK Then
            Dim fileInfo As New System.IO.FileInfo(dlg.FileName)
            ' Files over 20,000,000 bytes are refused, while a file of exactly that size is
            ' accepted.
            If (fileInfo.Length > 20000000) Then
                MsgBox("This file Is more than 20MB. File size limit Is 20MB for attachments.", MsgBoxStyle.Information, "Attach File:")
                txtAttachFile.Text = ""
            Else
                txtAttachFile.Text = (dlg.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks one cloud document. Its name fills txtAttachFile and the document itself stays in
    ''' selectedDocs for btnSend_Click.
    ''' </summary>
    Private Sub btnCloudBrowse_Click(sender As Object, e As EventArgs) Handles btnCloudBrowse.Click

        Dim selectDocPage As New CloudDocs()
        selectDocPage.AllowMultipleDocs = False
        selectDocPage.CallingPage = "SpeedText"
        ' Extensions are given without dots.
        selectDocPage.docExtn = {"jpg", "png", "doc", "docx", "pdf", "txt", "rtf"}.ToList()
        selectDocPage.Owner = Me
        selectDocPage.StartPosition = FormStartPosition.CenterParent
        selectDocPage.ShowDialog()

        ' selectedDocs takes whatever the dialog returns, and when that holds no documents,
        ' txtAttachFile keeps its previous text.
        selectedDocs = selectDocPage.SelectedDocs

        If selectedDocs IsNot Nothing AndAlso selectedDocs.Count > 0 Then
            txtAttachFile.Text = selectedDocs(0).documentName
        End If
    End Sub

    ''' <summary>
    ''' Filters typing in the other-phone box so that only digits and backspace get through. After a
    ''' digit, if the count of digits (ignoring ';', parentheses and '-') is a non-zero multiple of
    ''' 10, ';' is appended and the caret moves to the end. For example, typing '0' after
    ''' '(123)456-789' gives '(123)456-7890;'.
    ''' </summary>
    Private Sub txtOtherPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOtherPhone.KeyPress
        Dim r As RadTextBox = DirectCast(sender, RadTextBox)
        Dim s As String = ""
        Dim t As String = ""
        Dim str As String() = {"1", "2", "3", "4", "5", "6", "7", "8", "9", "0"}
        If Char.IsNumber(e.KeyChar) Then
            s = r.Text.Insert(r.SelectionStart, e.KeyChar)
            t = s
            s = s.Replace(";", "").Replace("(", "").Replace(")", "").Replace("-", "")
            ' The default insert is stopped only on a tenth digit, because t already holds it;
            ' other digits are inserted normally.
            If s.Length > 0 AndAlso s.Length Mod 10 = 0 Then
                r.Text = t + ";"
                e.Handled = True
                r.SelectionStart = r.Text.Length
            End If
        ElseIf Asc(e.KeyChar) = Keys.Back OrElse Convert.ToChar(Keys.Back) = e.KeyChar Then

            Dim m As Integer = r.SelectionStart

            If m > 0 Then
                s = r.Text.Remove(r.SelectionStart - 1, 1)
                r.Text = s

                If r.Text.Length >= m - 1 Then
                    r.SelectionStart = m - 1
                End If
            End If

            e.Handled = True

        Else
            ' Every other key, including ';' and space, is swallowed, so separators come only from
            ' the automatic insert.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the template picker for this client and file. The chosen text is inserted at the caret
    ''' and the rest of the message is left in place.
    ''' </summary>
    Private Sub btnSelTemplate_Click(sender As Object, e As EventArgs) Handles btnSelTemplate.Click
        Dim selTemplate As New SpeedTextTemplate()
        selTemplate.ClientID = ClientID
        selTemplate.fileNo = FileInfo.Instance.CurrentFileNo
        selTemplate.StartPosition = FormStartPosition.CenterParent
        selTemplate.templateType = 1
        selTemplate.ShowDialog()

        If Not String.IsNullOrEmpty(selTemplate.SelectedTemplate) Then
            txtMessage.Text = txtMessage.Text.Insert(txtMessage.SelectionStart, selTemplate.SelectedTemplate)
        End If
    End Sub

End Class
