' A dialog that saves a typed note for one file number, either as an RTF file in an archive folder
' or as a record written through FileNotesDAL. The caller must set the public fields before the
' user clicks Add, because btnAdd_Click reads them directly. Both paths build a timestamp-and-user
' header in the text control, format it, persist the result and then close the form.
Imports welteTix
Imports welteTix.ccLink

Public Class AddNote
    ''' <summary>
    ''' Chooses the branch in btnAdd_Click: True writes an RTF file, False writes a database record.
    ''' </summary>
    Public saveNotesAsFile As Boolean
    Public BrariZaUser As String
    Public _fileNo As String = String.Empty
    Public _clientId As Integer = 0
    Public _clientNo As String = String.Empty
    Public dataPath As DataPaths = Nothing
    Public dbEngine As DbRoutines

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim nsaved As Date = Date.Now
        ' An empty note stops here and nothing is saved; whitespace-only text still passes.
        If String.IsNullOrEmpty(txtNotes.Text) Then
            MsgBox("Please enter Note", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        If saveNotesAsFile Then
            ' Replaces everything in the control with the header and a blank line, so nothing from
            ' an earlier note carries over.
            _textControl.Text = nsaved.ToString("MM/dd/yyyy @ hh:mm:ss") & " (" & BrariZaUser & ")" & vbNewLine & vbNewLine
            _textControl.Refresh()
            _textControl.SelectAll()
            _textControl.Selection.Bold = True
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.SingleLine
            ' Collapses the selection to the end so the note is appended after the bold,
            ' underlined header; the inserted range is then reselected and reset to plain style.
            _textControl.Selection.Length = 0
            _textControl.Selection.Start = _textControl.Text.Length
            Dim nstart_ = _textControl.Selection.Start
            Dim ntext_ = txtNotes.Text
            _textControl.Selection.Text = ntext_
            _textControl.Selection.Start = nstart_
            _textControl.Selection.Length = ntext_.Length
            _textControl.Selection.Bold = False
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.None
            ' DatabasesPath is concatenated without a separator, so it must already end with one.
            If System.IO.Directory.Exists(dataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & _fileNo) = False Then
                System.IO.Directory.CreateDirectory(dataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & _fileNo)
            End If
            ' The name uses 24-hour HHmmss while the header uses 12-hour hh; two saves by the same
            ' user in the same second produce the same name.
            _textControl.Save(dataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & _fileNo & "\" & nsaved.ToString("yyyyMMdd") & nsaved.ToString("HHmmss") & "(" & BrariZaUser & ")" & "[].sfn", TXTextControl.StreamType.RichTextFormat)

        Else
            Dim note_ As New FILENOTE
            Dim notedate As Date = Now
            _textControl.Clear()
            _textControl.Load(txtNotes.Text, TXTextControl.StringStreamType.PlainText)
            _textControl.Refresh()
            _textControl.SelectAll()
            _textControl.Selection.FontName = MainForm1.companyOptions.FontsMargins.TextFontName
            ' Multiplies by 20 to turn points into twips, e.g. 10 points becomes 200.
            _textControl.Selection.FontSize = MainForm1.companyOptions.FontsMargins.TextFontSize * 20
            _textControl.Selection.ForeColor = Color.Black
            _textControl.Selection.Start = 0
            _textControl.Selection.Length = 0
            Dim Header_ = notedate.ToString("MM/dd/yyyy") & " @ " & notedate.ToString("hh:mm:ss") & " (" & BrariZaUser & ")"
            _textControl.Selection.Text = Header_ & vbNewLine & vbNewLine
            _textControl.Selection.Start = 0
            _textControl.Selection.Length = Header_.Length
            ' Makes the header two points larger, e.g. 10 becomes (10 + 2) * 20 = 240.
            _textControl.Selection.FontSize = (MainForm1.companyOptions.FontsMargins.TextFontSize + 2) * 20
            _textControl.Selection.Bold = True
            _textControl.Selection.Italic = True
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.SingleLine
            _textControl.Refresh()
            note_.KEY = notedate.ToString("yyyyMMddHHmmss") & "(" & BrariZaUser & ")"
            note_.NOTEDESC = txtNotes.Text
            note_.NOTETYPE = "NOTE"
            ' The formatted RTF goes into TEXT, while NOTEDESC keeps the plain text.
            _textControl.Save(note_.TEXT, TXTextControl.StringStreamType.RichTextFormat)
            Dim notedal As New FileNotesDAL(dataPath.DatabasesPath, dbEngine)
            notedal.AddRecord(note_, _fileNo)
        End If

        ' Reached only if saving did not throw.
        MsgBox("Notes added successfully", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
