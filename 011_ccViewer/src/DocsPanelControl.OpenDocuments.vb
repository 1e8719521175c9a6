' Opens every document selected in the documents grid, either as a new tab of the viewer page view
' or in the program the shell associates with the file. Each selected row is first checked against
' the open tabs by name. In cloud mode the local copy is then replaced by a fresh download. A
' viewer is then chosen by upper-cased extension, and a per-tab command bar is built whose buttons
' depend on that same extension. The class-level fields read here (_docsInCloud, _fileNo,
' _clientNo, _dataPaths, videoFilesExtn) must be set beforehand, and uxEmailSameFormat is
' overwritten with each new tab's check item.
Imports System.Data.SqlClient
Imports System.Xml
Imports Spire.Pdf
Imports System.IO
Imports MailBee.Mime
Imports System.Net.Mime
Imports MailBee.Global
Imports MailBee.DnsObjects
Imports MailBee.SmtpMail
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports Telerik.WinControls.Enumerations
Imports welteTix
Imports System.Drawing.Printing
Imports ccViewer.ccGlobals
Imports Telerik.WinControls
Imports WebBrowser = System.Windows.Forms.WebBrowser

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

#Region "Internal Buttons Pressed"

    ''' <summary>
    ''' Walks uxDocsGrid.SelectedRows in grid order and opens each one at most once, since an
    ''' existing tab with the same name is only reselected. When bPrint is True, the print-all
    ''' handler runs once after every row has been handled, so it sees all the tabs just created.
    ''' The Opened value on each Documents object drives the grid's display and is refreshed per row
    ''' at the end of the loop.
    ''' </summary>
    Private Sub OpenSelectedDocuments(Optional bPrint As Boolean = False)

        Dim iDocs As Integer = 0

        ' Layout of the user control is held back while tabs, viewers and toolbars are added, then
        ' done once by ResumeLayout after the loop and the optional print.
        Me.SuspendLayout()
        For Each gRow As GridViewRowInfo In uxDocsGrid.SelectedRows
            iDocs += 1
            ' DirectCast lets a row whose bound item is Nothing through as Nothing, and such a row
            ' is skipped apart from the grid refresh; a bound item of any other type throws here.
            Dim oDocs As Documents = DirectCast(gRow.DataBoundItem, Documents)

            If oDocs IsNot Nothing Then
            Dim bDocExistsAlready As Boolean = False
            ' Tabs are matched by their Text against the document name, ignoring case, so
            ' "Letter.pdf" and "LETTER.PDF" count as the same document. A match only brings that
            ' tab to the front; the file is not downloaded or reloaded.
            For Each UControlPage As RadPageViewPage In uxViewerPageView.Pages
                If String.Compare(UControlPage.Text, oDocs.Name, True) = 0 Then
                    bDocExistsAlready = True
                    uxViewerPageView.SelectedPage = UControlPage
                    Exit For
                End If
            Next

            If Not bDocExistsAlready Then

                ' In cloud mode the local file is always replaced by a fresh download before it is
                ' shown.
                If _docsInCloud Then
                    ' The work folder name is built from the file number, passed through
                    ' HelperFunctions.ValidFileName, and used as a folder under
                    ' ArchivedDocumentsPath.
                    Dim sWorkFolder As String = HelperFunctions.ValidFileName(_fileNo)

                    ' Removing any earlier copy first means that whatever exists at FullName
                    ' afterwards came from this download; if the download fails, the File.Exists
                    ' check further down is false and the row is not opened.
                    If File.Exists(oDocs.FullName) Then
                        File.Delete(oDocs.FullName)
                    End If

                    If Not File.Exists(oDocs.FullName) Then

                        Dim _ccData As ccData = New ccData()

                        If _ccData IsNot Nothing Then
                            ' The Downloads folder under the work folder is created on demand so
                            ' the download has a target directory.
                            If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & sWorkFolder & "\Downloads") Then
                                Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & sWorkFolder & "\Downloads")
                            End If
                            ' The arguments are the client number, the file number, the document
                            ' Id, the Downloads folder with a trailing backslash, and the
                            ' databases path.
                            _ccData.DownloadDocumentFromCloud(_clientNo, _fileNo, oDocs.Id, _dataPaths.ArchivedDocumentsPath & sWorkFolder & "\Downloads\", _dataPaths.DatabasesPath)
                        End If
                    End If
                End If

                ' A document opens only if a file exists at FullName by now; otherwise nothing is
                ' shown for this row and it only gets the grid refresh at the end of the loop.
                If File.Exists(oDocs.FullName) Then
                    ' Marked as opened before the type is known; the two external-program paths
                    ' below clear the mark again.
                    oDocs.Opened = "Opened"
                    ' The extension comes from the display name, not from FullName, and is
                    ' upper-cased so every comparison below ignores case; for example, "Scan.Tif"
                    ' gives ".TIF".
                    Dim sExtension As String = Path.GetExtension(oDocs.Name).ToUpper
                    ' When the hosting form's Tag converts to 1, PDFs go to the shell instead of
                    ' the built-in viewer; any other Tag value keeps them in a tab. CInt throws if
                    ' the Tag cannot be converted to an integer.
                    If sExtension = ".PDF" AndAlso CInt(Me.ParentForm.Tag) = 1 Then
                        ' With the "open" verb the file is handed to the shell, which starts
                        ' whatever program is associated with the extension. Continue For also
                        ' skips the grid refresh at the end of the loop for this row.
                        Dim startInfo As New ProcessStartInfo()
                        startInfo.FileName = oDocs.FullName
                        startInfo.Verb = "open"

                        oDocs.Opened = String.Empty
                        Process.Start(startInfo)
                        ' Continue For moves on to the next selected row. Opened is cleared
                        ' because no tab shows the file.
                        Continue For
                    Else
                        ' Video files are checked against videoFilesExtn using the upper-cased
                        ' extension, so its entries must match that form, such as ".MP4", to be
                        ' found.
                        If videoFilesExtn.Contains(sExtension) Then
                            Dim startInfo As New ProcessStartInfo()
                            startInfo.FileName = oDocs.FullName
                            startInfo.Verb = "open"
                            oDocs.Opened = String.Empty
                            Process.Start(startInfo)
                            ' Same skip to the next row as for an external PDF. Video files never
                            ' reach the tab and toolbar code below.
                            Continue For
                        End If

                        ' Every document shown inside the viewer gets one new page. The page Name
                        ' joins the file number, the document name and a suffix; its Text is the
                        ' bare name that the duplicate check above compares.
                        Dim UControlPage As New RadPageViewPage()
                        UControlPage.Name = _fileNo & "_" & oDocs.Name & "_ViewerPage"
                        UControlPage.Text = oDocs.Name
                        UControlPage.TextAlignment = ContentAlignment.MiddleLeft

                        ' The page carries the document Id in its Tag.
                        UControlPage.Tag = oDocs.Id
                        UControlPage.ForeColor = Color.FromArgb(120, 148, 186)
                        uxViewerPageView.Pages.Add(UControlPage)

                        ' The new page's tab is the last item in ViewElement.Items, so index
                        ' Pages.Count - 1 addresses it; it gets a single border in the colour of
                        ' the content area.
                        CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).DrawBorder = True

                        ' TryCast gives Nothing unless the page view uses its strip view, and the
                        ' next line reads ContentArea from it, so the strip view is a precondition
                        ' of this code.
                        Dim stripElement = TryCast(uxViewerPageView.ViewElement, RadPageViewStripElement)
                        CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).BorderColor = CType(stripElement.ContentArea, LightVisualElement).BorderColor
                        CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).BorderBoxStyle = BorderBoxStyle.SingleBorder

                        ' The new page is selected before its viewer exists, so the tab is in
                        ' front while the control is created and loaded.
                        uxViewerPageView.SelectedPage = UControlPage

                        ' The page count fills the "of N pages" label on the toolbar, and each
                        ' viewer branch sets it in its own way. Any extension not listed leaves it
                        ' at 0 and adds no viewer.
                        Dim iPageCount As Integer = 0

                        Select Case sExtension
                            Case ".HTM", ".HTML"
                                ' HTML files are shown in a WinForms WebBrowser that navigates to
                                ' the local path as a file URI; the page count is fixed at 1.
                                Dim iBrowser As New WebBrowser()

                                iBrowser.Name = _fileNo & "_" & oDocs.Name & "_WebBrowser"
                                iBrowser.Dock = DockStyle.Fill
                                iBrowser.SendToBack()

                                UControlPage.Controls.Add(iBrowser)
                                iBrowser.Url = New Uri(oDocs.FullName)

                                iPageCount = 1

                            ' Word, text, RTF and XML files share one read-only TX Text Control
                            ' viewer. XML is loaded as plain text, so its markup is shown as
                            ' written.
                            Case ".DOC", ".DOCX", ".TXT", ".RTF", ".XML"
                                Dim iTextControl As New TXTextControl.TextControl
                                ' The PageChanged and VScroll handlers are attached before
                                ' loading, so they also see the events the load raises.
                                AddHandler iTextControl.PageChanged, AddressOf txtCtl_PageChanged
                                AddHandler iTextControl.VScroll, AddressOf txtCtl_VScroll
                                iTextControl.Location = New Point(0, 0)
                                ' The control stays hidden while it is set up and parented. It is
                                ' made visible only after its page has been selected again, before
                                ' Load runs and Pages is read.
                                iTextControl.Visible = False
                                iTextControl.Name = _fileNo & "_" & oDocs.Name & "_TextControl"
                                iTextControl.EditMode = EditMode.ReadOnly
                                ' MultiPage combined with PageBreaks shows the document as
                                ' separate pages, which is what the Pages count and the page
                                ' buttons work on.
                                iTextControl.ViewMode = ViewMode.MultiPage Or ViewMode.PageBreaks
                                iTextControl.Dock = DockStyle.Fill
                                iTextControl.SendToBack()
                                iTextControl.TabIndex = 1

                                iTextControl.FormattingPrinter = "Display"

                                UControlPage.Controls.Add(CType(iTextControl, Control))
                                uxViewerPageView.SelectedPage = UControlPage
                                iTextControl.Visible = True

                                ' Each extension is mapped to the matching TX stream type. .DOC is
                                ' read as binary MS Word and .DOCX as WordprocessingML.
                                Select Case sExtension
                                    Case ".DOC"
                                        iTextControl.Load(oDocs.FullName, TXTextControl.StreamType.MSWord)
                                    Case ".DOCX"
                                        iTextControl.Load(oDocs.FullName, TXTextControl.StreamType.WordprocessingML)
                                    Case ".TXT"
                                        iTextControl.Load(oDocs.FullName, TXTextControl.StreamType.PlainText)
                                    Case ".RTF"
                                        ' For RTF, ValidateFormat asks the control to check that
                                        ' the file really is in RTF format as it loads it.
                                        Dim loadSets As New LoadSettings()
                                        loadSets.ValidateFormat = True
                                        iTextControl.Load(oDocs.FullName, TXTextControl.StreamType.RichTextFormat, loadSets)
                                    Case ".XML"
                                        iTextControl.Load(oDocs.FullName, TXTextControl.StreamType.PlainText)
                                End Select
                                ' Pages is read after Load, so it counts the pages of the document
                                ' as laid out in the control.
                                iPageCount = iTextControl.Pages
                            Case ".PDF"
                                ' The paper size is derived from the first PDF page. Sizes come in
                                ' points (1/72 inch) and PaperSize takes hundredths of an inch.
                                ' For example, a 612 x 792 point page gives 612 / 72 * 100 = 850
                                ' by 792 / 72 * 100 = 1100, and a 595 x 842 page gives
                                ' CInt(826.39) = 826 by CInt(1169.44) = 1169.
                                Dim iPaperSize As PaperSize

                                Dim iViewer As Spire.PdfViewer.Forms.PdfDocumentViewer
                                Using iPdfDocument = New Spire.Pdf.PdfDocument()

                                    ' Pages(0) assumes the PDF has at least one page; only the
                                    ' first page sets the paper size, even when later pages
                                    ' differ.
                                    iPdfDocument.LoadFromFile(oDocs.FullName)
                                    Dim oSize As SizeF = iPdfDocument.Pages(0).Size
                                    iPaperSize = New PaperSize("Custom", CInt((oSize.Width / 72) * 100), CInt((oSize.Height / 72) * 100))
                                    ' RawKind is set to Custom so the size is treated as a custom
                                    ' paper size rather than a standard kind.
                                    iPaperSize.RawKind = PaperKind.Custom

                                    ' The viewer is parented to the page and shown before any
                                    ' content is loaded into it.
                                    iViewer = New Spire.PdfViewer.Forms.PdfDocumentViewer()

                                    ' PageNumberChanged is wired up before loading, so page
                                    ' changes caused by the load also reach pdf_PageNumberChanged.
                                    AddHandler iViewer.PageNumberChanged, AddressOf pdf_PageNumberChanged

                                    iViewer.Name = _fileNo & "_" & oDocs.Name & "_PdfViewer"
                                    iViewer.Dock = DockStyle.Fill
                                    UControlPage.Controls.Add(CType(iViewer, Control))
                                    iViewer.Show()

                                    ' The loaded document is written into a memory stream and the
                                    ' viewer loads that stream, so the viewer works from an
                                    ' in-memory copy rather than the file path. The custom paper
                                    ' size travels with the viewer in its Tag.
                                    Using ms As Stream = New MemoryStream()
                                        iViewer.Tag = iPaperSize
                                        iPdfDocument.SaveToStream(ms)
                                        iViewer.LoadFromStream(ms)
                                    End Using

                                    ' PageCount is taken from the viewer after loading. The source
                                    ' PdfDocument is then closed, and disposed again by the Using
                                    ' block.
                                    iPageCount = iViewer.PageCount
                                    iPdfDocument.Close()

                                End Using
                            Case ".BMP", ".DCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PNG", ".TGA", ".TIF", ".TIFF", ".WMF", ".WPG"
                                ' The picture viewer that the image toolbar and the page, zoom,
                                ' rotate, print and convert handlers work on (this branch stood
                                ' nowhere; it opens the file as 010's DocumentViewer does).
                                Dim iImageViewer As New DTI.ImageMan.Winforms.Viewer()
                                ' The image viewer takes the same naming scheme as the other
                                ' viewers. Attributes are loaded with the images, the file is
                                ' loaded, and zoom and fit-scaling are set only after that.
                                iImageViewer.Name = _fileNo & "_" & oDocs.Name & "_ImageViewer"
                                iImageViewer.Dock = DockStyle.Fill
                                iImageViewer.Images.LoadAttributes = True
                                UControlPage.Controls.Add(iImageViewer)
                                iImageViewer.Load(oDocs.FullName)
                                iImageViewer.ZoomLevel = 100
                                iImageViewer.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.Fit
                                ' The page count is the number of images the viewer holds after
                                ' Load, so a multi-image file such as a multi-page TIFF gives more
                                ' than one page.
                                iPageCount = iImageViewer.Images.Count
                        End Select
                        ' Every opened page gets its own command bar docked to the top. All these
                        ' bars share the same Name, and the items placed on each one depend on the
                        ' file type.
                        Dim uCommandBar As New RadCommandBar With {
                            .Dock = DockStyle.Top,
                            .Location = New Point(0, 0),
                            .Name = "uxDocCommandBar",
                            .Size = New Size(330, 30),
                            .TabIndex = 0}


                        ' One row fills the bar's width. The single strip inside it has its grip
                        ' and overflow button collapsed, so it cannot be dragged or folded.
                        Dim uCommandBarRowElement1 As New CommandBarRowElement() With {
                            .AutoSize = True,
                            .StretchHorizontally = True,
                            .Bounds = New Rectangle(0, 0, 330, 30),
                            .FitToSizeMode = RadFitToSizeMode.FitToParentBounds,
                            .MinSize = New Size(25, 25)
                        }

                        Dim uCommandBarStripElement1 As New CommandBarStripElement()
                        uCommandBarStripElement1.DisplayName = "CommandBarStripElement1"
                        uCommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        uCommandBarStripElement1.Name = "CommandBarStripElement1"
                        uCommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        uCommandBarStripElement1.ShowHorizontalLine = True
                        uCommandBarStripElement1.StretchHorizontally = True
                        uCommandBarStripElement1.Visibility = Telerik.WinControls.ElementVisibility.Visible

                        ' The print drop-down holds three items: print this document, print the
                        ' current page, and, after a separator, print all open documents.
                        Dim uxDocPrint As CommandBarDropDownButton = New CommandBarDropDownButton
                        uxDocPrint.DisplayName = "Print"
                        uxDocPrint.Image = My.Resources.Resources.print_button
                        uxDocPrint.Name = "uxDocPrint"
                        uxDocPrint.Text = "Print"
                        uxDocPrint.ToolTipText = "Print"

                        Dim iMenuItem As RadMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        ' The first print item is labelled with the page's Text, which is the
                        ' document name.
                        iMenuItem.Text = "Print " & UControlPage.Text
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        AddHandler iMenuItem.Click, AddressOf uxPrintCurrentDocument_Click
                        uxDocPrint.DropDownMenu.Items.Add(iMenuItem)

                        iMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        iMenuItem.Text = "Print Current Page"
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        AddHandler iMenuItem.Click, AddressOf uxPrintCurrentPage_Click
                        uxDocPrint.DropDownMenu.Items.Add(iMenuItem)

                        uxDocPrint.DropDownMenu.Items.Add(New RadMenuSeparatorItem())

                        iMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        iMenuItem.Text = "Print All Open Documents"
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        AddHandler iMenuItem.Click, AddressOf uxPrintAllDocuments_Click
                        uxDocPrint.DropDownMenu.Items.Add(iMenuItem)

                        ' The email drop-down holds two items: email this document and email all
                        ' open ones. After a separator comes a check item that starts unchecked
                        ' and toggles on each click.
                        Dim uxDocEmail As CommandBarDropDownButton = New CommandBarDropDownButton
                        uxDocEmail.DisplayName = "Email"
                        uxDocEmail.Image = My.Resources.Resources.emailicon
                        uxDocEmail.Name = "uxDocEmail"
                        uxDocEmail.Text = "Email"
                        uxDocEmail.ToolTipText = "Email"
                        uxDocEmail.AutoSize = True
                        uxDocEmail.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        iMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        iMenuItem.Text = "Email " & UControlPage.Text
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        AddHandler iMenuItem.Click, AddressOf uxEmailCurrentDocument_Click
                        uxDocEmail.DropDownMenu.Items.Add(iMenuItem)

                        iMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        iMenuItem.Text = "Email All Open"
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren

                        AddHandler iMenuItem.Click, AddressOf uxEmailOpenDocuments_Click
                        uxDocEmail.DropDownMenu.Items.Add(iMenuItem)

                        uxDocEmail.DropDownMenu.Items.Add(New RadMenuSeparatorItem())

                        iMenuItem = New RadMenuItem
                        iMenuItem.Font = uxViewerPageView.Font
                        iMenuItem.Text = "Email in Same Format"
                        iMenuItem.CheckOnClick = True
                        iMenuItem.IsChecked = False
                        iMenuItem.AutoSize = True
                        iMenuItem.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                        uxDocEmail.DropDownMenu.Items.Add(iMenuItem)

                        ' uxEmailSameFormat is a class-level field, so it always points to the
                        ' check item on the most recently opened tab. Opening another document
                        ' replaces that reference.
                        uxEmailSameFormat = iMenuItem

                        ' The first, previous, next and last page buttons each get a click handler
                        ' here; what they act on is decided in those handlers.
                        Dim uxDocFirstPage As CommandBarButton = New CommandBarButton
                        uxDocFirstPage.DisplayName = "First Page"
                        uxDocFirstPage.Image = My.Resources.Resources.FirstPage
                        uxDocFirstPage.Name = "uxDocPage1"
                        uxDocFirstPage.Text = "First Page"
                        uxDocFirstPage.ToolTipText = "First Page"
                        AddHandler uxDocFirstPage.Click, AddressOf uxDocFirstPage_Click

                        Dim uxDocPagePrevious As CommandBarButton = New CommandBarButton
                        uxDocPagePrevious.DisplayName = "Previous Page"
                        uxDocPagePrevious.Image = My.Resources.Resources.PreviousPage
                        uxDocPagePrevious.Name = "uxDocPagePrevious"
                        uxDocPagePrevious.Text = "Previous Page"
                        uxDocPagePrevious.ToolTipText = "Previous Page"
                        AddHandler uxDocPagePrevious.Click, AddressOf uxDocPagePrevious_Click

                        ' The page number box accepts numbers only. Mask "G" with prompts and
                        ' literals excluded leaves just the digits as text, and it starts at page
                        ' 1.
                        Dim uxDocPageSelect = New Telerik.WinControls.UI.RadMaskedEditBoxElement() With {
                            .Name = "uxDocPageSelect",
                            .MinSize = New Size(25, 0)
                            }

                        uxDocPageSelect.MaskType = Telerik.WinControls.UI.MaskType.Numeric
                        uxDocPageSelect.Mask = "G"

                        uxDocPageSelect.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
                        uxDocPageSelect.TextAlign = HorizontalAlignment.Center
                        uxDocPageSelect.IncludePrompt = False
                        uxDocPageSelect.PromptChar = Chr(32)
                        uxDocPageSelect.Value = 1

                        ' The page box is wrapped in a host item so a plain element can sit on the
                        ' command bar; key presses in it go to uxDocPageSelect_KeyPress.
                        Dim uxDocPageSelectHost As New CommandBarHostItem()
                        uxDocPageSelectHost.HostedItem = uxDocPageSelect
                        uxDocPageSelectHost.VisibleInStrip = True
                        AddHandler uxDocPageSelect.KeyPress, AddressOf uxDocPageSelect_KeyPress

                        ' The label text is fixed when the page is built from iPageCount, e.g. "of
                        ' 3 pages"; nothing here updates it afterwards.
                        Dim uxDocPageTotal = New Telerik.WinControls.UI.CommandBarLabel With {
                            .DisplayName = "uxDocPageTotal",
                            .Name = "uxDocPageTotal",
                            .Text = "of " & iPageCount & " pages"
                            }

                        Dim uxDocNextPage As CommandBarButton = New CommandBarButton
                        uxDocNextPage.DisplayName = "Next Page"
                        uxDocNextPage.Image = My.Resources.Resources.NextPage
                        uxDocNextPage.Name = "uxDocNextPage"
                        uxDocNextPage.Text = "Next Page"
                        uxDocNextPage.ToolTipText = "Next Page"
                        AddHandler uxDocNextPage.Click, AddressOf uxDocNextPage_Click

                        Dim uxDocLastPage As CommandBarButton = New CommandBarButton
                        uxDocLastPage.DisplayName = "Last Page"
                        uxDocLastPage.Image = My.Resources.Resources.LastPage
                        uxDocLastPage.Name = "uxDocLastPage"
                        uxDocLastPage.Text = "Last Page"
                        uxDocLastPage.ToolTipText = "Last Page"
                        AddHandler uxDocLastPage.Click, AddressOf uxDocLastPage_Click

                        Dim uxDocZoomInPage As CommandBarButton = New CommandBarButton
                        uxDocZoomInPage.DisplayName = "Zoom In"
                        uxDocZoomInPage.Image = My.Resources.Resources.ZoomIn
                        uxDocZoomInPage.Name = "uxDocZoomInPage"
                        uxDocZoomInPage.Text = "Zoom In"
                        uxDocZoomInPage.ToolTipText = "Zoom In"
                        AddHandler uxDocZoomInPage.Click, AddressOf uxDocZoomInPage_Click

                        Dim uxDocZoomOutPage As CommandBarButton = New CommandBarButton
                        uxDocZoomOutPage.DisplayName = "Zoom Out"
                        uxDocZoomOutPage.Image = My.Resources.Resources.ZoomOut
                        uxDocZoomOutPage.Name = "uxDocZoomOutPage"
                        uxDocZoomOutPage.Text = "Zoom Out"
                        uxDocZoomOutPage.ToolTipText = "Zoom Out"
                        AddHandler uxDocZoomOutPage.Click, AddressOf uxDocZoomOutPage_Click

                        Dim uxDocZoomManualLabel As CommandBarLabel = New CommandBarLabel
                        uxDocZoomManualLabel.DisplayName = "Zoom %:"
                        uxDocZoomManualLabel.Name = "uxDocZoomManualLabel"
                        uxDocZoomManualLabel.Text = "Zoom %:"

                        ' The zoom box starts at "100" and offers fixed percentages from 25 to
                        ' 400. It is hosted the same way as the page box.
                        Dim uxDocZoomManual As RadDropDownListElement = New RadDropDownListElement() With {
                            .Name = "uxDocZoomManual",
                            .MinSize = New Size(50, 0),
                        .Text = "100"}

                        uxDocZoomManual.Items.Add("25")
                        uxDocZoomManual.Items.Add("50")
                        uxDocZoomManual.Items.Add("75")
                        uxDocZoomManual.Items.Add("100")
                        uxDocZoomManual.Items.Add("150")
                        uxDocZoomManual.Items.Add("200")
                        uxDocZoomManual.Items.Add("400")

                        Dim uxDocZoomManualHost As New CommandBarHostItem With {
                            .HostedItem = uxDocZoomManual,
                            .VisibleInStrip = True
                            }

                        ' Zoom input has three handlers: TextChanging on the inner text box,
                        ' KeyPress on the element, and SelectedIndexChanged when a preset is
                        ' picked.
                        AddHandler DirectCast(uxDocZoomManual.EditableElement.TextBox.TextBoxItem, Telerik.WinControls.RadItem).TextChanging, AddressOf uxDocZoomManual_TextChanging
                        AddHandler uxDocZoomManual.KeyPress, AddressOf uxDocZoomManual_KeyPress
                        AddHandler uxDocZoomManual.SelectedIndexChanged, AddressOf uxDocZoomManual_SelectedIndexChanged

                        ' The fit and rotate buttons are built for every type, but only the PDF
                        ' and image toolbars below include them.
                        Dim uxDocFitHeight As CommandBarButton = New CommandBarButton
                        uxDocFitHeight.DisplayName = "Fit Height"
                        uxDocFitHeight.Image = My.Resources.Resources.FitHeight
                        uxDocFitHeight.Name = "uxDocFitHeight"
                        uxDocFitHeight.Text = "Fit to Height"
                        uxDocFitHeight.ToolTipText = "Fit to Height"
                        AddHandler uxDocFitHeight.Click, AddressOf uxDocFitHeight_Click

                        Dim uxDocFitWidth As CommandBarButton = New CommandBarButton
                        uxDocFitWidth.DisplayName = "Fit Width"
                        uxDocFitWidth.Image = My.Resources.Resources.FitWidth
                        uxDocFitWidth.Name = "uxDocFitWidth"
                        uxDocFitWidth.Text = "Fit to Width"
                        uxDocFitWidth.ToolTipText = "Fit to Width"
                        AddHandler uxDocFitWidth.Click, AddressOf uxDocFitWidth_Click

                        Dim uxDocRotateLeft As CommandBarButton = New CommandBarButton
                        uxDocRotateLeft.DisplayName = "Rotate Left"
                        uxDocRotateLeft.Image = My.Resources.Resources.RotateLeft
                        uxDocRotateLeft.Name = "uxDocRotateLeft"
                        uxDocRotateLeft.Text = "Rotate Left"
                        uxDocRotateLeft.ToolTipText = "Rotate Left"
                        AddHandler uxDocRotateLeft.Click, AddressOf uxDocRotateLeft_Click

                        Dim uxDocRotateRight As CommandBarButton = New CommandBarButton
                        uxDocRotateRight.DisplayName = "Rotate Right"
                        uxDocRotateRight.Image = My.Resources.Resources.RotateRight
                        uxDocRotateRight.Name = "uxDocRotateRight"
                        uxDocRotateRight.Text = "Rotate Right"
                        uxDocRotateRight.ToolTipText = "Rotate Right"
                        AddHandler uxDocRotateRight.Click, AddressOf uxDocRotateRight_Click

                        ' The toolbar contents are chosen by type. HTML and XML get print and
                        ' email only. Word, text and RTF add page navigation, zoom and Convert to
                        ' PDF. PDF adds navigation, zoom, fit and rotate. Images get all of these
                        ' plus Convert.
                        Select Case sExtension
                            Case ".HTM", ".HTML", ".XML"
                                uCommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {uxDocPrint, New Telerik.WinControls.UI.CommandBarSeparator(), uxDocEmail})

                            Case ".DOC", ".DOCX", ".TXT", ".RTF"

                                ' The convert button keeps the full path of the document in its
                                ' Tag.
                                Dim uxDocConvert As CommandBarButton = New CommandBarButton
                                uxDocConvert.DisplayName = "Convert to PDF"
                                uxDocConvert.Image = My.Resources.Resources.pdf
                                uxDocConvert.Name = "uxDocConvert"
                                uxDocConvert.Text = "Convert to PDF"
                                uxDocConvert.ToolTipText = "Convert to PDF"
                                uxDocConvert.Tag = oDocs.FullName
                                AddHandler uxDocConvert.Click, AddressOf uxDocConvert_Click
                                uCommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {
                                                                        uxDocPrint,
                                                                        New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocEmail,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocFirstPage,
                                                                         uxDocPagePrevious,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocPageTotal,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocNextPage, uxDocLastPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomInPage,
                                                                         uxDocZoomOutPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomManualLabel,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocConvert
                                                                         })
                            ' PDF toolbars have no convert button; the rest matches the image
                            ' toolbar.
                            Case ".PDF"
                                uCommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {
                                                                        uxDocPrint,
                                                                        New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocEmail,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocFirstPage,
                                                                         uxDocPagePrevious,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocPageTotal,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocNextPage, uxDocLastPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomInPage,
                                                                         uxDocZoomOutPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomManualLabel,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocFitHeight,
                                                                         uxDocFitWidth,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocRotateLeft,
                                                                         uxDocRotateRight
                                                                         })

                            Case ".BMP", ".DCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PNG", ".TGA", ".TIF", ".TIFF", ".WMF", ".WPG"
                                ' Built the same way as the convert button for Word, text and RTF,
                                ' with the document path in its Tag.
                                Dim uxDocConvert As CommandBarButton = New CommandBarButton
                                uxDocConvert.DisplayName = "Convert to PDF"
                                uxDocConvert.Image = My.Resources.Resources.pdf
                                uxDocConvert.Name = "uxDocConvert"
                                uxDocConvert.Text = "Convert to PDF"
                                uxDocConvert.ToolTipText = "Convert to PDF"
                                uxDocConvert.Tag = oDocs.FullName
                                AddHandler uxDocConvert.Click, AddressOf uxDocConvert_Click
                                uCommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {
                                                                        uxDocPrint,
                                                                        New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocEmail,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocFirstPage,
                                                                         uxDocPagePrevious,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocPageTotal,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocNextPage, uxDocLastPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomInPage,
                                                                         uxDocZoomOutPage,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocZoomManualLabel,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocFitHeight,
                                                                         uxDocFitWidth,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocRotateLeft,
                                                                         uxDocRotateRight,
                                                                         New Telerik.WinControls.UI.CommandBarSeparator(),
                                                                         uxDocConvert
                                                                         })
                        End Select

                        ' HTML and XML have only the three print and email items above, which is too
                        ' few for these positions.
                        If sExtension <> ".XML" AndAlso sExtension <> ".HTM" AndAlso sExtension <> ".HTML" AndAlso Not videoFilesExtn.Contains(sExtension) Then
                            ' The page box and zoom box are inserted by position into the list
                            ' just built. At index 7 the page box lands just before the page total
                            ' label. That pushes the "Zoom %:" label from 15 to 16, so index 17
                            ' puts the zoom box directly after that label, ahead of the separator
                            ' that followed it; the same holds for the PDF and image lists.
                            uCommandBarStripElement1.Items.Insert(7, uxDocPageSelectHost)
                            uCommandBarStripElement1.Items.Insert(17, uxDocZoomManualHost)
                        End If

                        ' The strip goes into the row and the row into the bar; these objects are
                        ' built fresh for each page and are not shared between tabs.
                        uCommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {uCommandBarStripElement1})
                        uCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {uCommandBarRowElement1})

                        uCommandBar.SendToBack()
                        ' The bar is added to the page after the viewer, so it sits behind the
                        ' viewer in z-order. WinForms docks it first along the top, and the
                        ' fill-docked viewer takes the rest of the page.
                        UControlPage.Controls.Add(uCommandBar)

                    End If
                End If
            End If
            End If
            ' The grid rows are redrawn after each selected row, so a changed Opened value shows
            ' up. This runs for reselected tabs and missing files too, but not for documents sent
            ' to an external program.
            uxDocsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.RowsChanged)

        Next

        ' Printing all open documents runs only after every selected row has its tab, so the newly
        ' opened documents are included.
        If bPrint = True Then uxPrintAllDocuments_Click()

        Me.ResumeLayout()

    End Sub
#End Region

End Class
