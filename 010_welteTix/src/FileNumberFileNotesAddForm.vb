' Records a note against a file number when Add is pressed, using the form's text control to lay
' out a dated heading with the user's name above the note text. Company options are read from the
' data path with its last five characters removed, and a SaveNotesAsFile setting picks one of two
' outputs. With that setting on, the control's rich text is saved as a file in the file number's
' folder under ARCHIVE DOCUMENTS. Otherwise the rich text is saved to a string and stored through
' FileNotes.AddRecord. The constructor supplies the file number, data path and user, and every
' later step relies on them.
Imports welteTix.Model

Public Class FileNumberFileNotesAddForm
    Private ReadOnly _dbEngine As DbRoutines
    Private ReadOnly _fileNo As String = String.Empty
    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _linkUser As String = String.Empty

    Sub New(dbEngine As DbRoutines, fileNo As String, dataPath As String, linkUser As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _dbEngine = dbEngine
        _fileNo = fileNo
        _dataPath = dataPath
        _linkUser = linkUser
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The time is read once so the heading and the file name share the same instant.
        Dim noteTime = Date.Now
        ' Only a null or empty note is rejected; text made only of spaces still goes through.
        If String.IsNullOrEmpty(txtNotes.Text) Then
            MsgBox("Please enter Note", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' A data path shorter than five characters makes Substring throw
        ' ArgumentOutOfRangeException; a 20-character path passes its first 15.
        Dim compOptions = dalreZa.CompanyOptions.GetSettings(_dataPath.Substring(0, _dataPath.Length - 5))
        If compOptions.SaveNotesAsFile Then
            ' The heading uses a 12-hour clock with no AM/PM, so 14:05:09 shows as 02:05:09, while
            ' the file name below uses 24-hour time.
            _textControl.Text = noteTime.ToString("MM/dd/yyyy @ hh:mm:ss") & " (" & _linkUser & ")" & ControlChars.CrLf & ControlChars.CrLf
            _textControl.Refresh()

            'heading
            _textControl.SelectAll()
            _textControl.Selection.Bold = True
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.Single

            'note text after the heading
            _textControl.Selection.Length = 0
            _textControl.Selection.Start = _textControl.Text.Length
            Dim startPos As Integer = _textControl.Selection.Start
            Dim noteText As String = txtNotes.Text
            _textControl.Selection.Text = noteText
            ' The inserted range is selected again and its styling cleared, so the note does not
            ' keep the heading's bold and underline.
            _textControl.Selection.Start = startPos
            _textControl.Selection.Length = noteText.Length
            _textControl.Selection.Bold = False
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.None

            If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNo) Then
                IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNo)
            End If
            ' The data path is joined with no separator, so it must end in a backslash; user abc
            ' at 14:05:09 gives a name ending 140509(abc)[].sfn.
            _textControl.Save(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNo & "\" & noteTime.ToString("yyyyMMdd") & noteTime.ToString("HHmmss") & "(" & _linkUser & ")[].sfn", TXTextControl.StreamType.RichTextFormat)
        Else
            ' This branch reads the clock again rather than reusing noteTime.
            Dim actDate = Now

            _textControl.Clear()
            ' Loading replaces the cleared contents with the note as plain text, so the heading is
            ' inserted afterwards at position 0.
            _textControl.Load(txtNotes.Text, TXTextControl.StringStreamType.PlainText)
            _textControl.Refresh()

            'formatting
            _textControl.SelectAll()
            _textControl.Selection.FontName = compOptions.FontsMargins.TextFontName
            ' Point sizes are multiplied by 20 into twips, so a size of 10 becomes 200.
            _textControl.Selection.FontSize = compOptions.FontsMargins.TextFontSize * 20
            _textControl.Selection.ForeColor = Drawing.Color.Black
            'heading
            _textControl.Selection.Start = 0
            _textControl.Selection.Length = 0

            Dim heading As String = String.Concat(actDate.ToString("MM/dd/yyyy"), " @ ", actDate.ToString("hh:mm:ss"), " (", _linkUser, ")")
            _textControl.Selection.Text = heading & vbCrLf & vbCrLf

            ' Only the heading's characters are selected, so the note keeps the body font while
            ' the heading is two points larger and bold, italic and underlined.
            _textControl.Selection.Start = 0
            _textControl.Selection.Length = heading.Length

            _textControl.Selection.FontSize = (compOptions.FontsMargins.TextFontSize + 2) * 20
            _textControl.Selection.Bold = True
            _textControl.Selection.Italic = True
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.Single

            _textControl.Refresh()

            'save the content as a stream
            Dim filenote = New welteTix.Model.FILENOTE With
                {.KEY = actDate.ToString("yyyyMMddHHmmss") & "(" & _linkUser & ")",
                .NOTEDESC = txtNotes.Text,
                .NOTETYPE = "NOTE"}

            ' The record key matches the archive file-name stem (yyyyMMddHHmmss plus the user in
            ' brackets), and the rich text is written into the record's TEXT field.
            _textControl.Save(filenote.TEXT, TXTextControl.StringStreamType.RichTextFormat)

            Dim notes As New FileNotes(_dataPath, _dbEngine)
            notes.AddRecord(filenote, _fileNo)


        End If
        ' Both branches end here, so an exception while saving skips the message and leaves the
        ' form open.
        MsgBox("Notes added successfully", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
