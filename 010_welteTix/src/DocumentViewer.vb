' Shows one archived document in a form with three viewers: a text control for Word, RTF,
' plain-text and XML files, a PDF viewer, and an image viewer for picture formats. Load picks a
' viewer by file extension and sets Visible on that one alone. Every toolbar handler then tests
' each viewer's Visible flag in turn to decide which one to act on, so the visible viewer is the
' state all the handlers share. Navigation and zoom handlers keep the hosted page box and the zoom
' box in step with that viewer. When none is visible and a file number is set, printing instead
' builds a printable summary of an .eml or .msg message from the file's archive folder. The two
' e-mail buttons pass file paths to ShowEmailForms.
Imports DTIImageMan = DTI.ImageMan
Imports TX = TXTextControl
Imports MailBee.Mime
Imports MailBee.Outlook

Public Class DocumentViewer
    ''' <summary>
    ''' The document being shown; Load reads fullName to choose the viewer and load the file, and
    ''' the print and e-mail code read name.
    ''' </summary>
    Private _doc As Documents = Nothing
    Private _fileNo As String = String.Empty
    ''' <summary>
    ''' The file number after HelperFunctions.ValidFileName, used as a folder name under ARCHIVE
    ''' DOCUMENTS when building the e-mail print path.
    ''' </summary>
    Private _fileNoValid As String = String.Empty
    ''' <summary>
    ''' When True, archive paths get an extra Downloads subfolder, in both the e-mail print and the
    ''' same-format e-mail handler.
    ''' </summary>
    Private _docsInCloud As Boolean = False
    Private _clientId As Integer = 0
    ''' <summary>
    ''' Looked up in the constructor only when a client id above zero and a file number are both
    ''' known; otherwise it stays 0.
    ''' </summary>
    Private _ccMasterId As Long = 0
    Private _dataPaths As String = String.Empty
    Private _clientNo As String = String.Empty
    Private _ext As String = String.Empty
    ''' <summary>
    ''' A new PrinterSettings starts on the system default printer, so documents are laid out for
    ''' that printer until one is chosen at print time.
    ''' </summary>
    Private _currentPrinter As New Printing.PrinterSettings
    ''' <summary>
    ''' Page count of the loaded document, or image count for pictures; Load shows it next to the
    ''' page box.
    ''' </summary>
    Private _pageTotal As Integer = 0
    ''' <summary>
    ''' Page-number box built in code rather than the designer, so Load must host it in the strip
    ''' and wire its KeyPress itself.
    ''' </summary>
    Private uxDocPageSelect As New Telerik.WinControls.UI.RadMaskedEditBoxElement
    ''' <summary>
    ''' Quarter turns applied to the PDF viewer, kept in the range 0 to 3 by the rotate handlers.
    ''' </summary>
    Private _rotateAngle As Integer = 0
    Private _MRUBranch As String
    ''' <summary>
    ''' Set by the image print path when the chosen range covers more than one page; the PrintPage
    ''' handler reads it to decide whether to advance.
    ''' </summary>
    Private _printingMultiplePages As Boolean = False
    ''' <summary>
    ''' The image viewer whose current image the PrintPage handler prints; assigned just before
    ''' printing starts.
    ''' </summary>
    Private _imagePrint As DTIImageMan.Winforms.Viewer = Nothing
    Private _currentBranch As dalreZa.Branches.Branch
    ''' <summary>
    ''' Optional PDF content; when given, Load reads the PDF from these bytes instead of from
    ''' fullName.
    ''' </summary>
    Private _docBytes As Byte() = Nothing

    Public DocEmail As Telerik.WinControls.UI.CommandBarDropDownButton = Nothing

    ''' <summary>
    ''' Stores the inputs, then makes two service calls: the client id only when a client number is
    ''' given, and the master id only when that id is positive and a file number is given. The
    ''' branch looked up by the MRU name supplies the heading for e-mail printouts.
    ''' </summary>
    Public Sub New(fileNo As String, docsInCloud As Boolean, clientNo As String, dataPaths As String, doc As Documents, MRUBranch As String, Optional docBytes As Byte() = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        ' Exposes the e-mail drop-down so callers can reach its menu before the form shows.
        DocEmail = uxDocEmail

        ' Add any initialization after the InitializeComponent() call.
        _fileNo = fileNo
        ' A cleaned copy kept beside the raw number, because paths need the cleaned form while the
        ' service lookup and ShowEmailForms get the raw one.
        _fileNoValid = HelperFunctions.ValidFileName(_fileNo)
        _docsInCloud = docsInCloud
        _dataPaths = dataPaths
        _clientNo = clientNo
        _MRUBranch = MRUBranch
        _doc = doc
        _docBytes = docBytes

        'set docaccess id
        Using ws As New ccLink.TelteNexClient
            ' An empty client number skips both lookups and leaves both ids at 0.
            If _clientNo <> String.Empty Then _clientId = ws.GetClientIDByClientNo(_clientNo)
            If _clientId > 0 AndAlso _fileNo <> String.Empty Then _ccMasterId = ws.GetCCMasterIdByClientIdAndFileNo(_clientId, _fileNo)
        End Using

        ' Must run before e-mail printing, which reads EmailFriendlyName from this branch.
        _currentBranch = dalreZa.Branches.GetCurrentByName(_MRUBranch)
    End Sub

    ''' <summary>
    ''' Routes the file to a viewer by its extension, records the page count, then sets up the page
    ''' box. An extension in none of the lists makes none of the viewers visible, which leaves
    ''' printing to the e-mail branch.
    ''' </summary>
    Private Sub DocumentViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = System.IO.Path.GetFileName(_doc.fullName)

        ' Lower-cased so ".PDF" and ".pdf" reach the same case.
        _ext = System.IO.Path.GetExtension(_doc.fullName).ToLower

        Select Case _ext
            Case Is = ".doc", ".docx", ".txt", ".rtf", ".xml"
                ' Read-only page view shows the document as it would print and keeps it from being
                ' edited.
                uxDocViewer.EditMode = TX.EditMode.ReadOnly
                uxDocViewer.ViewMode = TX.ViewMode.PageView
                uxDocViewer.Dock = DockStyle.Fill
                ' Lays out pages against the default printer's metrics; printing later swaps in
                ' the chosen printer.
                uxDocViewer.FormattingPrinter = _currentPrinter.PrinterName
                uxDocViewer.Visible = True

                Select Case _ext
                    Case Is = ".doc"
                        uxDocViewer.Load(_doc.fullName, TX.StreamType.MSWord)

                    Case Is = ".docx"
                        uxDocViewer.Load(_doc.fullName, TX.StreamType.WordprocessingML)

                    Case Is = ".txt"
                        uxDocViewer.Load(_doc.fullName, TX.StreamType.PlainText)

                    Case Is = ".rtf"
                        uxDocViewer.Load(_doc.fullName, TX.StreamType.RichTextFormat)

                    Case Is = ".xml"
                        ' XML is shown as its raw markup text, not interpreted.
                        uxDocViewer.Load(_doc.fullName, TX.StreamType.PlainText)
                End Select

                _pageTotal = uxDocViewer.Pages

            Case Is = ".pdf"
                ' The PDF is opened once with the Spire library to read its first page size, then
                ' saved to memory and loaded into the viewer from that stream.
                Using _pdf As New Spire.Pdf.PdfDocument
                    If _docBytes Is Nothing Then
                        _pdf.LoadFromFile(_doc.fullName)
                    Else
                        _pdf.LoadFromBytes(_docBytes)
                    End If

                    ' Only the first page's size is read, so that page decides the paper size used
                    ' when printing the whole document.
                    Dim _szPdf As SizeF = _pdf.Pages(0).Size
                    ' PDF sizes are in points (1/72 inch) and PaperSize uses hundredths of an
                    ' inch. For example, 612 x 792 points becomes 850 x 1100, which is US Letter.
                    Dim _pdfPageSize As New Printing.PaperSize("Custom", _szPdf.Width / 72 * 100, _szPdf.Height / 72 * 100)
                    ' RawKind 0 is PaperKind.Custom, marking the size as a custom one until
                    ' printing may swap it for Letter or Legal.
                    _pdfPageSize.RawKind = 0

                    uxPdfViewer.Dock = DockStyle.Fill
                    uxPdfViewer.Visible = True
                    uxPdfViewer.Show()

                    Using _stream As IO.Stream = New IO.MemoryStream
                        ' The paper size travels in the viewer's Tag so uxDocPrint_Click can read
                        ' it back.
                        uxPdfViewer.Tag = _pdfPageSize

                        ' SaveToStream writes the document into the stream, which the viewer then
                        ' reads.
                        _pdf.SaveToStream(_stream)

                        'Load stream into viewer
                        uxPdfViewer.LoadFromStream(_stream)
                    End Using

                    _pageTotal = uxPdfViewer.PageCount
                    _pdf.Close()
                End Using

            ' Vector and multi-page formats share this viewer; a multi-page file yields one entry
            ' per page in Images.
            Case Is = ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".fmf", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                uxGraphicViewer.Dock = DockStyle.Fill
                uxGraphicViewer.Images.LoadAttributes = True
                uxGraphicViewer.Visible = True
                ' Fit scaling is applied after the load, so the image first fills the view
                ' whatever the 100 percent zoom would give.
                uxGraphicViewer.Load(_doc.fullName)
                uxGraphicViewer.ZoomLevel = 100
                uxGraphicViewer.AutoScaleMode = DTIImageMan.Winforms.ScaleMode.Fit
                ' Each image counts as a page, so page numbers map to zero-based image indexes
                ' plus one.
                _pageTotal = uxGraphicViewer.Images.Count
        End Select

        ' Builds the page box and hosts it in the command bar, starting at page 1.
        uxDocPageTotal.Text = "of " & _pageTotal.ToString & " pages"
        uxDocPageSelect.Name = "uxDocPageSelect1"
        uxDocPageSelect.MinSize = New Size(25, 0)
        uxDocPageSelect.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        uxDocPageSelect.Mask = "G"
        ' Masked numeric input; with prompts and literals left out, Text holds only the digits the
        ' key handler parses.
        uxDocPageSelect.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        uxDocPageSelect.TextAlign = HorizontalAlignment.Right
        uxDocPageSelect.IncludePrompt = False
        uxDocPageSelect.PromptChar = " "c
        uxDocPageSelect.Value = 1

        'can be added only to strip (not into row)
        Dim _hostedItem As New Telerik.WinControls.UI.CommandBarHostItem
        ' Handles cannot wire a field that is not declared WithEvents, so KeyPress is attached by
        ' AddHandler.
        _hostedItem.HostedItem = uxDocPageSelect
        _hostedItem.VisibleInStrip = True
        AddHandler uxDocPageSelect.KeyPress, AddressOf uxDocPageSelect_KeyPress
        ' Index 7 fixes where the box sits among the strip's designer-made buttons; changing those
        ' buttons shifts its position.
        CommandBarStripElement1.Items.Insert(7, _hostedItem)
    End Sub

    ''' <summary>
    ''' Jumps to the first page of whichever viewer is visible and shows 1 in the page box.
    ''' </summary>
    Private Sub uxDocPage1_Click(sender As Object, e As EventArgs) Handles uxDocPage1.Click
        If uxPdfViewer.Visible = True Then
            uxPdfViewer.GoToPage(1)
        ElseIf uxDocViewer.Visible = True Then
            Dim _inputPos As TX.InputPosition = uxDocViewer.InputPosition
            uxDocViewer.InputPosition = New TX.InputPosition(1, 1, 0)
            uxDocViewer.ScrollLocation = uxDocViewer.InputPosition.Location
        ElseIf uxGraphicViewer.Visible = True Then
            uxGraphicViewer.Images.MoveFirst()
        End If

        uxDocPageSelect.Text = "1"
    End Sub

    ''' <summary>
    ''' Steps back one page when not already on the first, then shows the page the viewer reports,
    ''' so the box stays right even at the first page.
    ''' </summary>
    Private Sub uxDocPreviousPage_Click(sender As Object, e As EventArgs) Handles uxDocPreviousPage.Click
        Dim _nextPage As Integer = 1

        If uxPdfViewer.Visible = True Then
            If uxPdfViewer.CurrentPageNumber > 1 Then uxPdfViewer.GoToPage(uxPdfViewer.CurrentPageNumber - 1)
            _nextPage = uxPdfViewer.CurrentPageNumber
        ElseIf uxDocViewer.Visible = True Then
            Dim _inputPos As TX.InputPosition = uxDocViewer.InputPosition
            If _inputPos.Page > 1 Then
                uxDocViewer.InputPosition = New TX.InputPosition(_inputPos.Page - 1, 1, 0)
                uxDocViewer.ScrollLocation = uxDocViewer.InputPosition.Location
            End If
            _nextPage = uxDocViewer.InputPosition.Page
        ElseIf uxGraphicViewer.Visible = True Then
            ' Image indexes are zero-based, so index 0 is page 1 and the box shows index plus one.
            If uxGraphicViewer.Images.CurrentImageIndex > 0 Then uxGraphicViewer.Images.MovePrevious()
            _nextPage = uxGraphicViewer.Images.CurrentImageIndex + 1
        End If

        uxDocPageSelect.Text = _nextPage.ToString
    End Sub

    ''' <summary>
    ''' Steps forward one page when not already on the last, then shows the page the viewer reports.
    ''' </summary>
    Private Sub uxDocNextPage_Click(sender As Object, e As EventArgs) Handles uxDocNextPage.Click
        Dim _nextPage As Integer = 1

        If uxPdfViewer.Visible = True Then
            If uxPdfViewer.CurrentPageNumber < uxPdfViewer.PageCount Then uxPdfViewer.GoToPage(uxPdfViewer.CurrentPageNumber + 1)
            _nextPage = uxPdfViewer.CurrentPageNumber
        ElseIf uxDocViewer.Visible = True Then
            Dim _inputPos As TX.InputPosition = uxDocViewer.InputPosition
            If _inputPos.Page < uxDocViewer.Pages Then
                uxDocViewer.InputPosition = New TX.InputPosition(_inputPos.Page + 1, 1, 0)
                uxDocViewer.ScrollLocation = uxDocViewer.InputPosition.Location
            End If
            _nextPage = uxDocViewer.InputPosition.Page
        ElseIf uxGraphicViewer.Visible = True Then
            ' For 3 images the last index is 2, so MoveNext runs only while the index is 0 or 1.
            If uxGraphicViewer.Images.CurrentImageIndex < uxGraphicViewer.Images.Count - 1 Then uxGraphicViewer.Images.MoveNext()
            _nextPage = uxGraphicViewer.Images.CurrentImageIndex + 1
        End If

        uxDocPageSelect.Text = _nextPage.ToString
    End Sub

    ''' <summary>
    ''' Jumps to the last page. The text and image branches read back the page they reached; the PDF
    ''' branch leaves the box value at its starting 1.
    ''' </summary>
    Private Sub uxDocLastPage_Click(sender As Object, e As EventArgs) Handles uxDocLastPage.Click
        Dim _nextPage As Integer = 1

        If uxPdfViewer.Visible = True Then
            uxPdfViewer.GoToPage(uxPdfViewer.PageCount)
        ElseIf uxDocViewer.Visible = True Then
            Dim _inputPos As TX.InputPosition = uxDocViewer.InputPosition
            uxDocViewer.InputPosition = New TX.InputPosition(uxDocViewer.Pages, 1, 0)
            uxDocViewer.ScrollLocation = uxDocViewer.InputPosition.Location
            _nextPage = uxDocViewer.InputPosition.Page
        ElseIf uxGraphicViewer.Visible = True Then
            uxGraphicViewer.Images.MoveLast()
            _nextPage = uxGraphicViewer.Images.CurrentImageIndex + 1
        End If

        uxDocPageSelect.Text = _nextPage.ToString
    End Sub

    ''' <summary>
    ''' On Enter, reads the typed page, clamps it to 1 through the page count of the visible viewer,
    ''' and moves there. Other keys pass through to the box.
    ''' </summary>
    Private Sub uxDocPageSelect_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            Dim _nextPage As Integer = 0

            ' A box showing "0" keeps page 0, which the clamping below raises to 1.
            If uxDocPageSelect.Text <> "0" Then _nextPage = CType(uxDocPageSelect.Text, Integer)

            If uxPdfViewer.Visible = True Then
                ' For example, typing 9 in a 5-page PDF goes to page 5, and 0 goes to page 1.
                If _nextPage > uxPdfViewer.PageCount Then
                    _nextPage = uxPdfViewer.PageCount
                ElseIf _nextPage < 1 Then
                    _nextPage = 1
                End If

                uxPdfViewer.GoToPage(_nextPage)
            ElseIf uxDocViewer.Visible = True Then
                Dim _inputPos As TX.InputPosition = uxDocViewer.InputPosition
                If _nextPage > uxDocViewer.Pages Then
                    _nextPage = uxDocViewer.Pages
                ElseIf _nextPage < 1 Then
                    _nextPage = 1
                End If

                uxDocViewer.InputPosition = New TX.InputPosition(_nextPage, 1, 0)
                uxDocViewer.ScrollLocation = uxDocViewer.InputPosition.Location
            ElseIf uxGraphicViewer.Visible = True Then
                If _nextPage > uxGraphicViewer.Images.Count Then
                    _nextPage = uxGraphicViewer.Images.Count
                ElseIf _nextPage < 1 Then
                    _nextPage = 1
                End If

                ' The image viewer has no direct go-to, so it rewinds and steps forward: page 3
                ' means MoveFirst then two MoveNext calls, reaching index 2. Layout is suspended
                ' so the steps don't each repaint.
                uxGraphicViewer.SuspendLayout()
                uxGraphicViewer.Images.MoveFirst()

                For i As Integer = 2 To _nextPage
                    uxGraphicViewer.Images.MoveNext()
                Next
                uxGraphicViewer.ResumeLayout()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zooms in one step and writes the new percent to the zoom box. PDF zoom is a factor from 0.25
    ''' to 4 stepped by 0.25; the other viewers use percent, multiplied by 1.5 and capped at 400.
    ''' </summary>
    Private Sub uxDocZoomInPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomInPage.Click
        Dim _currentZoom As Integer = 100

        If uxPdfViewer.Visible = True Then
            Dim _pdfZoom As Single = uxPdfViewer.ZoomFactor + 0.25
            If _pdfZoom > 4 Then _pdfZoom = 4

            uxPdfViewer.ZoomFactor = _pdfZoom
            ' The factor becomes a whole percent for the box, for example 1.25 shows as 125.
            _currentZoom = _pdfZoom * 100
        ElseIf uxDocViewer.Visible = True Then
            ' Assigning to Integer rounds, so 100 goes to 150, then 225, then 337.5 rounds to 338,
            ' and the next step caps at 400.
            Dim _docZoom As Integer = uxDocViewer.ZoomFactor * 1.5
            If _docZoom > 400 Then _docZoom = 400

            uxDocViewer.ZoomFactor = _docZoom
            _currentZoom = _docZoom
        ElseIf uxGraphicViewer.Visible = True Then
            Dim _graphZoom As Integer = uxGraphicViewer.ZoomLevel * 1.5
            If _graphZoom > 400 Then _graphZoom = 400

            uxGraphicViewer.ZoomLevel = _graphZoom
            _currentZoom = _graphZoom
        End If

        uxDocZoomManual.Text = _currentZoom.ToString
    End Sub

    ''' <summary>
    ''' Zooms out one step, mirroring zoom in: PDF by 0.25 down to 0.25, other viewers divided by
    ''' 1.5 down to 25 percent.
    ''' </summary>
    Private Sub uxDocZoomOutPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomOutPage.Click
        Dim _currentZoom As Integer = 100

        If uxPdfViewer.Visible = True Then
            Dim _pdfZoom As Single = uxPdfViewer.ZoomFactor - 0.25
            If _pdfZoom < 0.25 Then _pdfZoom = 0.25

            uxPdfViewer.ZoomFactor = _pdfZoom
            _currentZoom = _pdfZoom * 100
        ElseIf uxDocViewer.Visible = True Then
            ' For example, 100 becomes 67, then 45, then 30, and 30 / 1.5 = 20 is raised to 25.
            Dim _docZoom As Integer = uxDocViewer.ZoomFactor / 1.5
            If _docZoom < 25 Then _docZoom = 25

            uxDocViewer.ZoomFactor = _docZoom
            _currentZoom = _docZoom
        ElseIf uxGraphicViewer.Visible = True Then
            Dim _graphZoom As Integer = uxGraphicViewer.ZoomLevel / 1.5
            If _graphZoom < 25 Then _graphZoom = 25

            uxGraphicViewer.ZoomLevel = _graphZoom
            _currentZoom = _graphZoom
        End If

        uxDocZoomManual.Text = _currentZoom.ToString
    End Sub

    ''' <summary>
    ''' Fits the page height in the PDF and image viewers and shows the resulting zoom. The text
    ''' viewer has no branch, so for it the box is set to 100.
    ''' </summary>
    Private Sub uxDocFitHeight_Click(sender As Object, e As EventArgs) Handles uxDocFitHeight.Click
        Dim _currentZoom As Integer = 100

        If uxPdfViewer.Visible = True Then
            ' The factor is read after the mode change so the box shows the zoom the fit produced.
            uxPdfViewer.ZoomMode = Spire.PdfViewer.Forms.ZoomMode.FitPage
            _currentZoom = uxPdfViewer.ZoomFactor * 100
        ElseIf uxGraphicViewer.Visible = True Then
            Dim _imageScaling As DTIImageMan.Winforms.ScaleMode = DTIImageMan.Winforms.ScaleMode.FitHeight
            uxGraphicViewer.AutoScaleMode = _imageScaling
            _currentZoom = uxGraphicViewer.ZoomLevel
        End If

        uxDocZoomManual.Text = _currentZoom.ToString
    End Sub

    ''' <summary>
    ''' Same as the fit-height handler but fitting width; the text viewer again gets no change and
    ''' the box shows 100.
    ''' </summary>
    Private Sub uxDocFitWidth_Click(sender As Object, e As EventArgs) Handles uxDocFitWidth.Click
        Dim _currentZoom As Integer = 100

        If uxPdfViewer.Visible = True Then
            uxPdfViewer.ZoomMode = Spire.PdfViewer.Forms.ZoomMode.FitWidth
            _currentZoom = uxPdfViewer.ZoomFactor * 100
        ElseIf uxGraphicViewer.Visible = True Then
            Dim _imageScaling As DTIImageMan.Winforms.ScaleMode = DTIImageMan.Winforms.ScaleMode.FitWidth
            uxGraphicViewer.AutoScaleMode = _imageScaling
            _currentZoom = uxGraphicViewer.ZoomLevel
        End If

        uxDocZoomManual.Text = _currentZoom.ToString
    End Sub

    ''' <summary>
    ''' Rotates a quarter turn left. For PDFs, the counter is decremented and, when it would go
    ''' below 0, wrapped to 3 and passed to Rotate; images are replaced by a rotated copy.
    ''' </summary>
    Private Sub uxDocRotateLeft_Click(sender As Object, e As EventArgs) Handles uxDocRotateLeft.Click
        If uxPdfViewer.Visible = True Then
            _rotateAngle -= 1

            If _rotateAngle < 0 Then
                _rotateAngle = 3
                uxPdfViewer.Rotate(_rotateAngle)
            Else
                uxPdfViewer.Rotate(-1)
            End If

        ElseIf uxGraphicViewer.Visible = True Then
            ' The angle given to RotateCommand is 90 for left and 270 for right. The result
            ' replaces the image being shown.
            Dim _img As DTIImageMan.ImImage = New DTIImageMan.Commands.RotateCommand(90, Color.White).Process(uxGraphicViewer.Images(uxGraphicViewer.Images.CurrentImageIndex))
            ' The rotated image replaces the entry in the collection, so later printing of that
            ' page uses the rotated copy.
            uxGraphicViewer.Images(uxGraphicViewer.Images.CurrentImageIndex) = _img
        End If
    End Sub

    ''' <summary>
    ''' Rotates a quarter turn right: the PDF counter wraps from 3 back to 0, and images are
    ''' replaced by a copy rotated with the 270 angle.
    ''' </summary>
    Private Sub uxDocRotateRight_Click(sender As Object, e As EventArgs) Handles uxDocRotateRight.Click
        If uxPdfViewer.Visible = True Then
            _rotateAngle += 1

            If _rotateAngle > 3 Then _rotateAngle = 0

            uxPdfViewer.Rotate(1)
        ElseIf uxGraphicViewer.Visible = True Then
            Dim _img As DTIImageMan.ImImage = New DTIImageMan.Commands.RotateCommand(270, Color.White).Process(uxGraphicViewer.Images(uxGraphicViewer.Images.CurrentImageIndex))
            uxGraphicViewer.Images(uxGraphicViewer.Images.CurrentImageIndex) = _img
        End If
    End Sub

    ''' <summary>
    ''' On Enter, applies the zoom percent typed in the box, clamped as the step buttons are: 25 to
    ''' 400 percent. For PDFs it is turned into a factor, so 150 becomes 1.5.
    ''' </summary>
    Private Sub uxDocZoomManual_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxDocZoomManual.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            Dim _zoomControl As Telerik.WinControls.UI.RadDropDownListElement = TryCast(sender, Telerik.WinControls.UI.RadDropDownListElement)

            ' An empty box is ignored; the TextChanging handler has already kept non-digits out of
            ' the text.
            If Not _zoomControl Is Nothing AndAlso _zoomControl.TextBox.Text <> String.Empty Then
                If uxPdfViewer.Visible = True Then
                    Dim _zoomFactor As Single = CType(_zoomControl.TextBox.Text, Integer) * 0.01

                    If _zoomFactor < 0.25 Then
                        _zoomFactor = 0.25
                    ElseIf _zoomFactor > 4 Then
                        _zoomFactor = 4
                    End If

                    uxPdfViewer.ZoomFactor = _zoomFactor
                ElseIf uxDocViewer.Visible = True Then
                    Dim _zoomFactor As Integer = CType(_zoomControl.TextBox.Text, Integer)

                    If _zoomFactor < 25 Then
                        _zoomFactor = 25
                    ElseIf _zoomFactor > 400 Then
                        _zoomFactor = 400
                    End If

                    uxDocViewer.ZoomFactor = _zoomFactor
                ElseIf uxGraphicViewer.Visible = True Then
                    Dim _zoomFactor As Integer = CType(_zoomControl.TextBox.Text, Integer)

                    If _zoomFactor < 25 Then
                        _zoomFactor = 25
                    ElseIf _zoomFactor > 400 Then
                        _zoomFactor = 400
                    End If

                    uxGraphicViewer.ZoomLevel = _zoomFactor
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a zoom picked from the drop-down list. Item texts are parsed as whole percents and,
    ''' unlike typed values, are not clamped.
    ''' </summary>
    Private Sub uxDocZoomManual_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxDocZoomManual.SelectedIndexChanged
        Dim _drop As Telerik.WinControls.UI.RadDropDownListElement = TryCast(sender, Telerik.WinControls.UI.RadDropDownListElement)

        If Not _drop Is Nothing Then
            If Not _drop.SelectedItem Is Nothing Then
                If uxPdfViewer.Visible = True Then
                    Dim _zoomFactor As Single = CType(_drop.SelectedItem.Text, Integer) * 0.01
                    uxPdfViewer.ZoomFactor = _zoomFactor
                ElseIf uxDocViewer.Visible = True Then
                    Dim _zoomFactor As Integer = CType(_drop.SelectedItem.Text, Integer)
                    uxDocViewer.ZoomFactor = _zoomFactor
                ElseIf uxGraphicViewer.Visible = True Then
                    Dim _zoomFactor As Single = CType(_drop.SelectedItem.Text, Integer)
                    uxGraphicViewer.ZoomLevel = _zoomFactor
                End If
            End If
        End If
    End Sub

    Private Sub uxDocZoomManual_TextChanging(sender As Object, e As Telerik.WinControls.TextChangingEventArgs) Handles uxDocZoomManual.TextChanging
        ' Rejects any edit whose new text has a non-digit character, so "12a" is refused while
        ' clearing the box is allowed.
        e.Cancel = e.NewValue.Any(Function(character) Not Char.IsNumber(character))
    End Sub

    ''' <summary>
    ''' Prints what is shown. Each branch builds default settings, shows the printer dialog through
    ''' HelperFunctions.ShowPrinterDialog, and prints only when settings come back. A Nothing result
    ''' means nothing is printed.
    ''' </summary>
    Private Sub uxDocPrint_Click(sender As Object, e As EventArgs) Handles uxDocPrint.Click
        ' Create a PrinterSettings object and set its properties.
        If uxDocViewer.Visible = True Then
            Dim printerSettings As New System.Drawing.Printing.PrinterSettings()
            printerSettings.Copies = 1
            printerSettings.FromPage = 1
            ' The page limits let the dialog offer ranges from 1 through the document's page
            ' count.
            printerSettings.MaximumPage = uxDocViewer.Pages
            printerSettings.MinimumPage = 1
            printerSettings.ToPage = uxDocViewer.Pages

            ' Display the Print dialog and get the printer settings from the user.
            Dim selectedPrinter = HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)

            ' Print the file using the specified printer settings.
            If selectedPrinter IsNot Nothing Then
                ' Lays out the document for the chosen printer before printing, so page breaks
                ' match that printer.
                uxDocViewer.FormattingPrinter = selectedPrinter.PrinterName
                Dim pDoc As New Printing.PrintDocument
                pDoc.PrinterSettings = selectedPrinter
                pDoc.DocumentName = _doc.name
                uxDocViewer.Print(pDoc)
            End If

        ElseIf uxPdfViewer.Visible = True Then
            ' Reads back the paper size Load put in the Tag, taken from the PDF's first page.
            Dim _pdfPageSize As Printing.PaperSize = TryCast(uxPdfViewer.Tag, Printing.PaperSize)
            Dim printerSettings As New System.Drawing.Printing.PrinterSettings()
            printerSettings.Copies = 1
            printerSettings.FromPage = 1
            printerSettings.ToPage = uxPdfViewer.PageCount
            printerSettings.MaximumPage = uxPdfViewer.PageCount
            printerSettings.PrintRange = Printing.PrintRange.AllPages
            ' A wider-than-tall page prints landscape. The two known landscape sizes are stored
            ' portrait with a standard kind: 1100 x 850 becomes Letter and 1400 x 850 becomes
            ' Legal. Any other landscape size stays custom.
            If _pdfPageSize.Width > _pdfPageSize.Height Then
                printerSettings.DefaultPageSettings.Landscape = True
                If _pdfPageSize.Width = 1100 AndAlso _pdfPageSize.Height = 850 Then
                    _pdfPageSize.Width = 850
                    _pdfPageSize.Height = 1100
                    _pdfPageSize.RawKind = System.Drawing.Printing.PaperKind.Letter
                ElseIf _pdfPageSize.Width = 1400 AndAlso _pdfPageSize.Height = 850 Then
                    _pdfPageSize.Width = 850
                    _pdfPageSize.Height = 1400
                    _pdfPageSize.RawKind = System.Drawing.Printing.PaperKind.Legal
                End If
            End If
            printerSettings.DefaultPageSettings.PaperSize = _pdfPageSize
            ' Links the page settings back to these printer settings so the dialog sees one
            ' consistent set.
            printerSettings.DefaultPageSettings.PrinterSettings = printerSettings

            ' Display the Print dialog and get the printer settings from the user.
            Dim selectedPrinter = HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)

            ' Print the file using the specified printer settings.
            If selectedPrinter IsNot Nothing Then
                uxPdfViewer.PrintSettings.PrinterName = selectedPrinter.PrinterName
                uxPdfViewer.PrintSettings.DocumentName = _doc.name

                uxPdfViewer.PrintSettings.Collate = selectedPrinter.Collate             'With copies page ordered sequence 
                uxPdfViewer.PrintSettings.Copies = selectedPrinter.Copies
                uxPdfViewer.PrintSettings.Duplex = selectedPrinter.Duplex               'Multiple sides of the paper used for single print  (LongEdge,ShortEdge)
                uxPdfViewer.PrintSettings.PaperSize = selectedPrinter.DefaultPageSettings.PaperSize
                ' ActualSize prints pages at their own size rather than scaling them to the paper.
                uxPdfViewer.PrintSettings.SelectSinglePageLayout(Spire.Pdf.Print.PdfSinglePageScalingMode.ActualSize, True)

                ' Only all pages, the current page, or a page range is printed; any other range
                ' the dialog returns prints nothing.
                Select Case selectedPrinter.PrintRange
                    Case Printing.PrintRange.AllPages
                        uxPdfViewer.PrintDoc()

                    Case Printing.PrintRange.CurrentPage
                        uxPdfViewer.PrintSettings.SelectPageRange(uxPdfViewer.CurrentPageNumber, uxPdfViewer.CurrentPageNumber)
                        uxPdfViewer.PrintDoc()

                    Case Printing.PrintRange.SomePages
                        uxPdfViewer.PrintSettings.SelectPageRange(selectedPrinter.FromPage, selectedPrinter.ToPage)
                        uxPdfViewer.PrintDoc()
                End Select
            End If

        ElseIf uxGraphicViewer.Visible = True Then
            ' Create a PrinterSettings object and set its properties.
            Dim printerSettings As New System.Drawing.Printing.PrinterSettings()
            printerSettings.Copies = 1
            printerSettings.FromPage = 1
            printerSettings.MaximumPage = uxGraphicViewer.Images.Count
            printerSettings.MinimumPage = 1
            printerSettings.ToPage = uxGraphicViewer.Images.Count

            ' Display the Print dialog and get the printer settings from the user.
            Dim selectedPrinter = HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)
            If selectedPrinter IsNot Nothing Then
                ' Gives the PrintPage handler the viewer whose current image it prints and
                ' advances.
                _imagePrint = uxGraphicViewer

                Dim pDoc As New Printing.PrintDocument With {
                    .PrinterSettings = selectedPrinter,
                    .DocumentName = _doc.name
                }

                AddHandler pDoc.PrintPage, AddressOf pDoc_PrintScaledPage

                ' For example, From 2 To 4 differs by 2 and sets multi-page mode, while From 3 To
                ' 3 prints one page.
                If selectedPrinter.ToPage - selectedPrinter.FromPage <> 0 Then _printingMultiplePages = True

                uxGraphicViewer.SuspendLayout()
                ' The current index is saved because printing moves through the images, and it is
                ' restored after Print returns.
                Dim _current As Integer = uxGraphicViewer.Images.CurrentImageIndex

                ' Printing starts at the image for the first chosen page, index FromPage minus
                ' one.
                uxGraphicViewer.Images.CurrentImageIndex = selectedPrinter.FromPage - 1
                ' Print calls pDoc_PrintScaledPage once per page until it clears HasMorePages.
                pDoc.Print()

                uxGraphicViewer.Images.CurrentImageIndex = _current
                uxGraphicViewer.ResumeLayout()
            End If
        ElseIf _fileNo <> String.Empty Then
            ' E-mail printing: composes a document in an off-screen text control. It holds the
            ' branch name, a ruled line, a header table built from the message, and then the
            ' message body.
            Using _tx As New TX.ServerTextControl
                _tx.Create()
                _tx.Clear()

                _tx.PageMargins.Left = 50
                _tx.PageMargins.Right = 50
                _tx.PageMargins.Top = 50
                _tx.PageMargins.Bottom = 50

                _tx.Font = New Font("Segoe UI", 14)

                _tx.Selection.Text = _currentBranch.EmailFriendlyName & vbNewLine
                ' Table id 50 is a single empty cell whose thick black top border draws a line
                ' under the branch name.
                _tx.Tables.Add(1, 1, 50)

                Dim _tr As TX.TableRow = _tx.Tables.GetItem(50).Rows(0)
                _tr.CellFormat.TopBorderColor = Color.Black
                _tr.CellFormat.TopBorderWidth = 10

                ' The message is read from the file's archive folder, with Downloads added for
                ' cloud files. The folder is created when missing, so a missing file fails at load
                ' rather than at the folder.
                Dim _directory As String = System.IO.Path.Combine(_dataPaths, "ARCHIVE DOCUMENTS", _fileNoValid) & "\"
                If _docsInCloud = True Then _directory &= "Downloads\"
                If Not System.IO.Directory.Exists(_directory) Then IO.Directory.CreateDirectory(_directory)

                Dim dMessage As New MailMessage
                ' .eml files load directly; anything else is converted from Outlook .msg format
                ' into a MailMessage.
                If System.IO.Path.GetExtension(_doc.name).ToLower = ".eml" Then
                    dMessage.LoadMessage(_directory & _doc.name)
                Else
                    Dim Ms As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY") '   MsgConvert
                    dMessage = Ms.MsgToMailMessage(_directory & _doc.name)
                End If

                Dim _rowCount As Integer = 5
                ' Six rows when the message has Cc addresses, otherwise five: From, Sent, To,
                ' optional Cc, Subject and Attachments.
                If dMessage.Cc.Count <> 0 Then _rowCount = 6

                ' Table id 51 holds the labels in column 1 and values in column 2. Column widths
                ' are in twips, so 1440 is one inch for labels and 9360 is six and a half inches
                ' for values.
                _tx.Tables.Add(_rowCount, 2, 51)
                Dim _table As TX.Table = _tx.Tables.GetItem(51)

                _table.Columns(0).Width = 1440
                _table.Columns(1).Width = 9360

                Dim _rowIndex As Integer = 0
                Dim _cell As TX.TableCell = Nothing

                ' Cell rows and columns are one-based. Each block puts the selection at the cell's
                ' start and sets the font size, plus bold for labels, before writing the cell
                ' text.
                _rowIndex += 1 'Start with 1
                _cell = _table.Cells.GetItem(_rowIndex, 1)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                _tx.Selection.FontSize = 200
                _tx.Selection.Bold = True
                _cell.Text = "From:"

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 1)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                _tx.Selection.FontSize = 200
                _tx.Selection.Bold = True
                _cell.Text = "Sent:"

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 1)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                _tx.Selection.FontSize = 200
                _tx.Selection.Bold = True
                _cell.Text = "To:"

                If dMessage.Cc.Count > 0 Then
                    _cell = Nothing
                    _rowIndex += 1
                    _cell = _table.Cells.GetItem(_rowIndex, 1)
                    _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                    _tx.Selection.FontSize = 200
                    _tx.Selection.Bold = True
                    _cell.Text = "Cc:"
                End If

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 1)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                _tx.Selection.FontSize = 200
                _tx.Selection.Bold = True
                _cell.Text = "Subject:"

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 1)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 1).Start - 1
                _tx.Selection.FontSize = 200
                _tx.Selection.Bold = True
                _cell.Text = "Attachments:"

                ' The row counter restarts so the value column is filled top to bottom in the same
                ' order as the labels.
                _rowIndex = 0
                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 2)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                _tx.Selection.FontSize = 200
                _cell.Text = dMessage.From.Email

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 2)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                _tx.Selection.FontSize = 200
                ' An unset DateSent falls back to the message's Date header; only the long date is
                ' printed, without time.
                If dMessage.DateSent = Nothing Then
                    _cell.Text = dMessage.Date.ToLongDateString
                Else
                    _cell.Text = dMessage.DateSent.ToLongDateString
                End If

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 2)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                _tx.Selection.FontSize = 200
                Dim _emailAddress As String = String.Empty
                ' Addresses are joined with "; ", keeping a trailing separator, for example "a@x;
                ' b@y; ".
                For Each _address As MailBee.Mime.EmailAddress In dMessage.To
                    _emailAddress &= _address.Email & "; "
                Next
                _cell.Text = _emailAddress

                If dMessage.Cc.Count > 0 Then
                    _cell = Nothing
                    _rowIndex += 1
                    _cell = _table.Cells.GetItem(_rowIndex, 2)
                    _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                    _tx.Selection.FontSize = 200
                    Dim _ccAddress As String = String.Empty
                    For Each _address As MailBee.Mime.EmailAddress In dMessage.Cc
                        _ccAddress &= _address.Email & "; "
                    Next
                    _cell.Text = _ccAddress
                End If

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 2)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                _tx.Selection.FontSize = 200
                _cell.Text = dMessage.Subject

                Dim _attachments As String = String.Empty
                ' Only attachments with an empty SavedAs are listed; the last separator is then
                ' cut off, so "a.pdf; b.doc; " becomes "a.pdf; b.doc".
                For Each _att As MailBee.Mime.Attachment In dMessage.Attachments
                    If _att.SavedAs = String.Empty Then _attachments &= _att.Filename & "; "
                Next
                If _attachments <> String.Empty Then _attachments = _attachments.Substring(0, _attachments.LastIndexOf(";"))

                _cell = Nothing
                _rowIndex += 1
                _cell = _table.Cells.GetItem(_rowIndex, 2)
                _tx.Selection.Start = _table.Cells.GetItem(_rowIndex, 2).Start - 1
                _tx.Selection.FontSize = 200
                _cell.Text = _attachments

                ' Moves past the table and adds blank lines so the body starts below the header.
                _tx.Selection.Start = _tx.Text.Length
                _tx.Selection.Text = vbNewLine & vbNewLine & vbNewLine

                ' The text viewer, which opening an e-mail leaves empty, takes the message's body
                ' first: its HTML when it has one, else its plain text.
                If dMessage.BodyHtmlText <> String.Empty Then
                    uxDocViewer.Load(dMessage.BodyHtmlText, TX.StringStreamType.HTMLFormat)
                Else
                    uxDocViewer.Load(dMessage.BodyPlainText, TX.StringStreamType.PlainText)
                End If
                ' The body is passed from the visible text viewer into the off-screen control as
                ' bytes in the internal format, keeping its character formatting.
                Dim _docBytes As Byte() = Nothing
                uxDocViewer.Save(_docBytes, TX.BinaryStreamType.InternalUnicodeFormat)
                _tx.Append(_docBytes, TX.BinaryStreamType.InternalUnicodeFormat, TX.AppendSettings.ApplyCharacterFormats)

                ' Create a PrinterSettings object and set its properties.
                Dim printerSettings As New System.Drawing.Printing.PrinterSettings()
                printerSettings.Copies = 1
                printerSettings.FromPage = 1
                ' The page count is read after the body is appended, so the dialog's range covers
                ' the whole printout.
                printerSettings.MaximumPage = _tx.Pages
                printerSettings.MinimumPage = 1
                printerSettings.ToPage = _tx.Pages

                ' Display the Print dialog and get the printer settings from the user.
                Dim selectedPrinter = HelperFunctions.ShowPrinterDialog(Me, printerSettings, False)

                ' Print the file using the specified printer settings.
                If selectedPrinter IsNot Nothing Then
                    _tx.FormattingPrinter = selectedPrinter.PrinterName
                    Dim pDoc As New Printing.PrintDocument
                    pDoc.PrinterSettings = selectedPrinter
                    pDoc.DocumentName = _doc.name
                    _tx.Print(pDoc)
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Prints the current image of _imagePrint on one page, fitted and centred, and then advances
    ''' to the next image or ends the job. Sizes are in hundredths of an inch, which PageBounds also
    ''' uses.
    ''' </summary>
    Private Sub pDoc_PrintScaledPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Whole image onto page
        Dim img As DTIImageMan.ImImage = _imagePrint.Images.CurrentImage
        Dim bounds As Rectangle = e.PageBounds

        'These values are in 1/100 of an inch.  Divide by 100 * 72  (72 is the default printing resolution)
        Dim imageWidth As Single = (img.Width / Math.Max(img.Resolution.X, 72.0F)) * 100
        Dim imageHeight As Single = (img.Height / Math.Max(img.Resolution.Y, 72.0F)) * 100

        Dim printRect As New Rectangle

        ' Too-large images are scaled by the smaller of the two ratios so both sides fit and the
        ' aspect ratio holds.
        If (imageWidth > bounds.Width) OrElse (imageHeight > bounds.Height) Then
            'The image is wider or longer than the page.  We need to scale the image
            Dim scaleX As Single = CType(bounds.Width, Single) / imageWidth
            Dim scaleY As Single = CType(bounds.Height, Single) / imageHeight
            ' For example, 1000 x 800 on an 850 x 1100 page gives scaleX 0.85 and scaleY 1.375. X
            ' wins, giving 850 x 680, and the centring moves it down (1100 - 680) / 2 = 210.
            If scaleX < scaleY Then
                'X is the biggest being scaled down, scale y proportionally
                printRect.X = 0
                printRect.Width = CInt(Fix(imageWidth * scaleX))
                printRect.Y = 0
                printRect.Height = CInt(Fix(imageHeight * scaleX))
            Else
                'Y is the biggest being scaled down, scale x proportionally
                printRect.X = 0
                printRect.Width = CInt(Fix(imageWidth * scaleY))
                printRect.Y = 0
                printRect.Height = CInt(Fix(imageHeight * scaleY))
            End If

            'Center on the page
            If printRect.Height < bounds.Height Then printRect.Offset(0, (bounds.Height - printRect.Height) / 2)
            ' Offset takes whole numbers, so the halved gaps are rounded.
            If printRect.Width < bounds.Width Then printRect.Offset((bounds.Width - printRect.Width) / 2, 0)
        Else
            'It fits, so just center it
            printRect.X = CInt(Fix((bounds.Width - imageWidth) / 2))
            ' A 400 x 300 image on an 850 x 1100 page is placed at 225, 400 without scaling.
            printRect.Width = CInt(Fix(imageWidth))
            printRect.Y = CInt(Fix((bounds.Height - imageHeight) / 2))
            printRect.Height = CInt(Fix(imageHeight))
        End If

        _imagePrint.Images.CurrentImage.Print(e.Graphics, printRect)

        'Move the next page or stop printing
        If _printingMultiplePages = True AndAlso _imagePrint.Images.CurrentImageIndex <= _imagePrint.Images.Count - 1 Then
            ' The index just printed is remembered before MoveNext. More pages follow while it is
            ' before the last page, the lesser of ToPage and the image count. From 2 To 4 prints
            ' indexes 1, 2 and 3, then stops.
            Dim printedIndex = _imagePrint.Images.CurrentImageIndex
            _imagePrint.Images.MoveNext()
            If printedIndex < Math.Min(e.PageSettings.PrinterSettings.ToPage, _imagePrint.Images.Count) - 1 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Else
            ' A single page ends the job and rewinds to the first image; uxDocPrint_Click then
            ' restores the index it saved.
            e.HasMorePages = False
            _imagePrint.Images.MoveFirst()
        End If
    End Sub

    ''' <summary>
    ''' Opens the e-mail forms with the archived file attached as stored, in its own format. It does
    ''' nothing when there is no file number.
    ''' </summary>
    Private Sub uxEmailInSameFormat_Click(sender As Object, e As EventArgs) Handles uxEmailInSameFormat.Click
        Dim attachments As New List(Of Attachments)()
        Dim _file As New Attachments
        Dim _fileName As String = _doc.name

        If _fileNo <> String.Empty Then
            'add as attachment to the email
            If _docsInCloud = True Then
                ' Paths are joined by plain concatenation, so _dataPaths must end with a path
                ' separator for the path to be valid.
                _file.FileName = _dataPaths & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(_fileNo) & "\Downloads\" & _fileName
                _file.Name = _fileName
            Else
                _file.FileName = _dataPaths & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(_fileNo) & "\" & _fileName
                _file.Name = _fileName
            End If

            attachments.Add(_file)
            Dim attachmentNames As New List(Of String)
            ' Only each attachment's full path reaches ShowEmailForms, as a string array.
            For Each item In attachments
                attachmentNames.Add(item.FileName)
            Next

            Dim _CCData As New ccData

            'get the MRU
            Dim _settings As dalreZa.TelteNex
            ' With no MRU branch given, the one in settings is used and kept in the field for
            ' later calls.
            If String.IsNullOrEmpty(_MRUBranch) Then
                _settings = dalreZa.TelteNex.GetSettings
                _MRUBranch = _settings.MRUCompany
            End If

            Dim _attachmentList() As String = attachmentNames.ToArray
            _CCData.ShowEmailForms(_attachmentList, _clientNo, _fileNo, _dataPaths, _MRUBranch, _docsInCloud, String.Empty, 0, False, "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Opens the e-mail forms with the shown document's full path attached. A .pdf name is built
    ''' for it but is not passed on, since only FileName reaches ShowEmailForms.
    ''' </summary>
    Private Sub uxEmailDocument_Click(sender As Object, e As EventArgs) Handles uxEmailDocument.Click
        Dim attachments As New List(Of Attachments)()
        Dim _file As New Attachments
        Dim _fileName As String = System.IO.Path.ChangeExtension(_doc.name, ".pdf")

        'add as attachment to the email
        If _docsInCloud = True Then
            ' Both branches set the same values, so the cloud flag does not change the path here.
            _file.FileName = _doc.fullName
            _file.Name = _fileName
        Else
            _file.FileName = _doc.fullName
            _file.Name = _fileName
        End If

        attachments.Add(_file)
        Dim attachmentNames As New List(Of String)
        For Each item In attachments
            attachmentNames.Add(item.FileName)
        Next

        Dim _CCData As New ccData

        'get the MRU
        Dim _settings As dalreZa.TelteNex
        ' Same MRU branch fallback as the same-format e-mail handler; the value read from settings
        ' is kept in the field.
        If String.IsNullOrEmpty(_MRUBranch) Then
            _settings = dalreZa.TelteNex.GetSettings
            _MRUBranch = _settings.MRUCompany
        End If

        Dim _attachmentList() As String = attachmentNames.ToArray
        _CCData.ShowEmailForms(_attachmentList, _clientNo, _fileNo, _dataPaths, _MRUBranch, _docsInCloud, String.Empty, 0, False, "", "", "")
    End Sub
End Class
