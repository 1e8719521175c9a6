' Builds a preview sheet of mailing labels from one card's address and prints it through a
' word-processing control. Loading fills the printer list, the six label types and the address
' text while bLoading holds off CreateLabel. Choosing a label type stores that sheet's geometry in
' LabelMearsurements, picks the matching .doc template and rebuilds the preview. The alignment,
' fill-sheet, icon and label-type handlers each end in CreateLabel, which reloads the template and
' writes the shared text in str into its first table. Print sends that preview to the printer
' picked in a print dialog.
Imports TXTextControl
Imports TXTextControl.DocumentServer

Public Class frmLabelPrinter
    ''' <summary>
    ''' True only during Load; CreateLabel and the alignment handler return at once while it is set,
    ''' so events raised by filling and selecting list items build no preview before the form is
    ''' ready.
    ''' </summary>
    Private bLoading As Boolean = False
    ''' <summary>
    ''' Saved label settings; CreateLabel takes the preview font name and size from here.
    ''' </summary>
    Dim ccLabels As dalreZa.Labels
    ''' <summary>
    ''' One shared instance, overwritten field by field by the label-type and alignment handlers and
    ''' read by CreateLabel on each rebuild.
    ''' </summary>
    Dim LabelMearsurements As LabelMeasurementsStructure
    Private str As New System.Text.StringBuilder
    ''' <summary>
    ''' Must be assigned before the form is shown, because LoadPrinterSettings reads it once during
    ''' Load and never again.
    ''' </summary>
    Public selectedCard As CALMENO.DAL.EDMX.Models.Card

    Private Sub frmLabelPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bLoading = True ' Set the creation of the dropdown controls

        LabelMearsurements = New LabelMeasurementsStructure()

        ' Without a saved Labels.xml the default label settings apply.
        ccLabels = If(dalreZa.Labels.GetSettings(), New dalreZa.Labels)

        ' Runs with bLoading set, so the label-type selection made inside it sets the measurements
        ' but its CreateLabel call returns without drawing anything.
        LoadPrinterSettings()

        ' Clearing the flag first lets the check of optAlignment_4 below reach the alignment
        ' handler, which builds the first preview.
        bLoading = False  ' Set the creation of the dropdown controls- all done


        ' Set up default values
        optAlignment_4.IsChecked = True
    End Sub

    ''' <summary>
    ''' Fills the printer list and selects the system default, loads the label types, then builds
    ''' the address text when a card is set.
    ''' </summary>
    Private Sub LoadPrinterSettings()

        ' ptr follows the index of the entry just added, so the default printer's own entry is the
        ' one selected.
        Dim ptr As Integer = 0

        For Each Printer As Object In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            uxPrinters.Items.Add(Printer)

            ' A fresh PrinterSettings named after each printer answers IsDefaultPrinter for that
            ' printer alone.
            Dim pnt As New System.Drawing.Printing.PrinterSettings
            pnt.PrinterName = Printer.ToString
            Dim b As Boolean = pnt.IsDefaultPrinter
            If b Then
                uxPrinters.Items(ptr).Selected = True
            End If
            ptr = ptr + 1
        Next

        LoadLabelType()

        If selectedCard IsNot Nothing Then
            ' The label text is built only here, and only when selectedCard is assigned before the
            ' form loads; without a card it stays empty. CreateLabel reads str on every rebuild.
            str = New System.Text.StringBuilder()
            str.Append(selectedCard.CARDNAME).Append(Environment.NewLine)
            str.Append(selectedCard.CARDSTRET1).Append(Environment.NewLine)
            ' An empty second street line is skipped, so the text has three lines instead of four,
            ' e.g. name, street, then city, state and zip with no trailing newline.
            If Not String.IsNullOrEmpty(selectedCard.CARDSTRET2) Then
                str.Append(selectedCard.CARDSTRET2).Append(Environment.NewLine)
            End If
            str.Append(selectedCard.CARDCITY).Append(", ").Append(selectedCard.CARDSTATE).Append(" ").Append(selectedCard.CARDZIP)
            txtLabelText.Text = str.ToString
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the paper-size and paper-source lists for the printer named in uxPrinters.Text by
    ''' matching that name against the installed printers again.
    ''' </summary>
    Private Sub uxPrinters_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPrinters.SelectedIndexChanged


        If Not String.IsNullOrEmpty(uxPrinters.Text) Then
            uxPaperSize.Items.Clear()
            uxPaperSource.Items.Clear()
            Dim pnt As System.Drawing.Printing.PrinterSettings

            For Each Printer As Object In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If Printer.ToString.Equals(uxPrinters.Text) Then
                    pnt = New System.Drawing.Printing.PrinterSettings
                    pnt.PrinterName = Printer.ToString
                    For Each sizes As System.Drawing.Printing.PaperSize In pnt.PaperSizes
                        uxPaperSize.Items.Add(sizes.PaperName)
                    Next

                    For Each sources As System.Drawing.Printing.PaperSource In pnt.PaperSources
                        uxPaperSource.Items.Add(sources.SourceName)
                    Next


                End If
            Next
            ' Letter is set as the size box text whether or not the printer listed it; the first
            ' source is selected only when the printer reported any.
            uxPaperSize.Text = "Letter"
            If uxPaperSource.Items.Count > 0 Then
                uxPaperSource.Items(0).Selected = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' The six entries must stay in the order that the Select Case blocks in
    ''' uxLabelType_SelectedIndexChanged and getDocTemplateName expect, so adding a type means
    ''' changing all three.
    ''' </summary>
    Private Sub LoadLabelType()

        With uxLabelType
            .Items.Clear()

            '5160 - 3 across (2.625" x 10 down (1"))
            '5161 - 2 across (4" x 10 down (1"))
            '5162 - 2 across (4" x 7 down (1.33"))
            '5263 - 2 across (4" x 5 down (2"))
            '5266 - 2 across (3.1" x 15 down (.5")) 3 lines text max
            '5366 - 2 across (3.5" x 15 down (.7")) 

            .Items.Add("5160 - 3 across(2.625 in.) x 10 down(1 in.)")
            .Items.Add("5161 - 2 across(4 in.) x 10 down(1 in.)")
            .Items.Add("5162 - 2 across(4 in.) x 7 down(1.33 in.)")
            .Items.Add("5263 - 2 across(4 in.) x 5 down(2 in.)")
            .Items.Add("5266 - 2 across(3.1 in.) x 15 down(.5 in.) (3 lines text max)")
            .Items.Add("5366 - 2 across(3.5 in.) x 15 down(.7 in.)")

        End With

        ' Index 4 (5266) is the default; selecting it runs the label-type handler, which sets the
        ' measurements.
        uxLabelType.Items(4).Selected = True

    End Sub

    ''' <summary>
    ''' Rebuilds the whole preview each call: clears the control, loads the template for the chosen
    ''' type, then writes the address into its table cells.
    ''' </summary>
    Private Sub CreateLabel()
        If bLoading Then Exit Sub

        Dim pictureWidth As Single = ccLabels.nPictureWidth
        Dim pictureHeight As Single = ccLabels.nPictureHeight
        Dim scalePicture As Integer = 30

        With TextControl1
            .Clear()

            ' The cell layout comes from the template's own table; LabelMearsurements supplies
            ' only the alignment used below.
            .Load(Classes.Documents.GetDocumentTemplate(getDocTemplateName()), BinaryStreamType.WordprocessingML)

            .Font = New Font(ccLabels.sFontName, ccLabels.iFontSize)

            With .Tables
                ' A template without tables leaves the loaded document with no text added.
                If .Count > 0 Then
                    Dim TblSingle As Table = .GetItem(0)

                    ' Rows and columns are counted from 1 for GetItem(nRow, nCol).
                    For nRow = 1 To TblSingle.Rows.Count
                        ' Reset for each row, so writing starts again in column 1.
                        Dim alreadyPopulated As Boolean = False
                        For nCol = 1 To TblSingle.Columns.Count
                            Dim nLeft As Single
                            Dim nTop As Single

                            With LabelMearsurements
                                nLeft = (nCol - 1) * .nWidth + (nCol - 1) * .nSeparator + .nMarginLeft
                                nTop = (nRow - 1) * .nHeight + .nMarginTop
                                Dim nLabelWidth As Single = .nWidth
                                Dim nHeight As Single = .nHeight
                            End With

                            Dim tc As TableCell = TblSingle.Cells.GetItem(nRow, nCol)
                            With tc
                                ' Every cell gets the vertical alignment, whether or not it
                                ' receives text.
                                .CellFormat.VerticalAlignment = LabelMearsurements.verticalAlign
                                ' Selecting the cell makes the Selection calls below write into
                                ' it, replacing its contents.
                                .Select()
                                If chkFillSheet.Checked Then
                                    ' The flag flips on each column, so only odd columns get text:
                                    ' on a three-column table columns 1 and 3 are filled and 2
                                    ' stays empty; on a two-column table only column 1.
                                    If Not alreadyPopulated Then
                                        alreadyPopulated = True
                                        TextControl1.Selection.ParagraphFormat.Alignment = LabelMearsurements.horizontalAlign
                                        TextControl1.Selection.Text = str.ToString()

                                        ' The icon is added only in fill-sheet mode, once per
                                        ' filled cell, after that cell's text.
                                        If chkPrintIcon.Checked AndAlso Not String.IsNullOrEmpty(txtImageIcon.Text) Then
                                            ' Create image
                                            Dim image As New TXTextControl.Image()
                                            image.FileName = txtImageIcon.Text
                                            ' Placed at the cell's position and inserted as a
                                            ' character, so it flows with the text; the same
                                            ' scaling of 30 both ways keeps its proportions.
                                            image.Location = New System.Drawing.Point(tc.Position)
                                            image.HorizontalScaling = scalePicture
                                            image.VerticalScaling = scalePicture
                                            Dim nicon As TXTextControl.HorizontalAlignment
                                            If uxPicturePositionLeft.IsChecked Then
                                                nicon = TXTextControl.HorizontalAlignment.Left
                                            Else
                                                nicon = TXTextControl.HorizontalAlignment.Center
                                            End If
                                            Me.TextControl1.Images.Add(image, nicon, image.Location,
                                                                   TXTextControl.ImageInsertionMode.AsCharacter)
                                        End If

                                    Else
                                        alreadyPopulated = False
                                    End If
                                Else
                                    ' Without fill sheet only the top-left cell receives the
                                    ' address.
                                    If (nRow = 1 AndAlso nCol = 1) Then
                                        TextControl1.Selection.ParagraphFormat.Alignment = LabelMearsurements.horizontalAlign
                                        TextControl1.Selection.Text = str.ToString
                                    End If
                                End If
                            End With
                        Next
                    Next
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Copies the chosen sheet's geometry into LabelMearsurements, resets the start spinners and
    ''' picture-width limit, then rebuilds the preview.
    ''' </summary>
    Private Sub uxLabelType_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxLabelType.SelectedIndexChanged

        With LabelMearsurements
            ' Values are in twips, 1440 per inch: 720 is a half-inch margin and 1440 the height of
            ' the 1 in. labels. An index of -1 matches no case and keeps the previous values.
            Select Case uxLabelType.SelectedIndex
                Case 0 '5160 - 3 across(2.625 in.) x 10 down(1 in.)
                    .nMarginTop = 720.0F
                    .nMarginBottom = 720.0F

                    .nMarginLeft = 273.6F
                    .nMarginRight = 273.6F

                    .nWidth = 3787.2F
                    .nHeight = 1440.0F

                    .nSeparator = 172.8F

                    .iRows = 10
                    .iColumns = 3
                Case 1 '5161 - 2 across(4 in.) x 10 down(1 in.)
                    .nMarginTop = 720.0F
                    .nMarginBottom = 720.0F

                    .nMarginLeft = 244.8F
                    .nMarginRight = 244.8F

                    .nWidth = 5760.0F
                    .nHeight = 1440.0F

                    .nSeparator = 273.6F

                    .iRows = 10
                    .iColumns = 2

                Case 2 '5162 - 2 across(4 in.) x 7 down(1.33 in.)
                    .nMarginTop = 1195.2F
                    .nMarginBottom = 1195.2F

                    .nMarginLeft = 230.4F
                    .nMarginRight = 230.4F

                    .nWidth = 5760.0F
                    .nHeight = 1915.2F

                    .nSeparator = 273.6F

                    .iRows = 7
                    .iColumns = 2

                Case 3 '5263 - 2 across(4 in.) x 5 down(2 in.)
                    .nMarginTop = 720.0F
                    .nMarginBottom = 720.0F

                    .nMarginLeft = 230.4F
                    .nMarginRight = 230.4F

                    .nWidth = 5760.0F
                    .nHeight = 2880.0F

                    .nSeparator = 273.6F

                    .iRows = 5
                    .iColumns = 2

                Case 4 '5266 - 2 across(3.1 in.) x 15 down(.5 in.)(3 lines text max)
                    .nMarginTop = 720.0F
                    .nMarginBottom = 720.0F

                    .nMarginLeft = 763.2F
                    .nMarginRight = 763.2F

                    .nWidth = 4953.6F
                    .nHeight = 964.8F

                    .nSeparator = 806.4F

                    .iRows = 15
                    .iColumns = 2

                Case 5 '5366 - 2 across(3.5 in.) x 15 down(.7 in.)
                    .nMarginTop = 720.0F
                    .nMarginBottom = 720.0F

                    .nMarginLeft = 763.2F
                    .nMarginRight = 763.2F

                    .nWidth = 4953.6F
                    .nHeight = 964.8F

                    .nSeparator = 806.4F

                    .iRows = 15
                    .iColumns = 2

            End Select
        End With

        ' The start column runs from 1 to the column count and starts at 1; the start line runs
        ' from 1 to the row count but starts at the last row.
        With txtStartingColumnNumber
            .Minimum = 1
            .Maximum = LabelMearsurements.iColumns
            .Value = .Minimum
        End With
        With txtStartingLineNumber
            .Minimum = 1
            .Maximum = LabelMearsurements.iRows
            .Value = .Maximum
        End With
        ' Largest picture width in inches is the label width less 300 twips, over 1440; for 5160,
        ' (3787.2 - 300) / 1440 = 2.4216 gives "2.42", and for 5266 it gives "3.23".
        Dim test As String = ((LabelMearsurements.nWidth - 300) / 1440).ToString("#.##")
        ' The string is compared with, and stored in, the numeric spinner by implicit conversion;
        ' nothing changes when the limit is the same.
        If Not txtPictureWidth.Maximum = test Then
            txtPictureWidth.Maximum = test
            ' When the limit changes, a nonzero width is reset to 0.5 and a zero width is kept.
            If txtPictureWidth.Value = 0 Then
                If txtPictureWidth.Value > test Then
                    txtPictureWidth.Value = test
                End If
            Else
                txtPictureWidth.Value = 0.5
            End If
        End If
        CreateLabel()

    End Sub

    ''' <summary>
    ''' Nine buttons form a 3-by-3 grid: Tag divided by 3 gives the vertical value 0, 1 or 2, and
    ''' Tag mod 3 picks Left, Right or Center.
    ''' </summary>
    Private Sub Alignment_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optAlignment_0.CheckStateChanged, optAlignment_1.CheckStateChanged, optAlignment_2.CheckStateChanged, optAlignment_3.CheckStateChanged, optAlignment_4.CheckStateChanged, optAlignment_5.CheckStateChanged, optAlignment_6.CheckStateChanged, optAlignment_7.CheckStateChanged, optAlignment_8.CheckStateChanged

        If bLoading Then Exit Sub 'Can crash if done during initial load

        ' Tag is matched against the integers 0 to 8; any other Tag changes nothing, but the
        ' preview is still rebuilt.
        Dim myEvent As Telerik.WinControls.UI.RadRadioButton = DirectCast(sender, Telerik.WinControls.UI.RadRadioButton)
        Select Case myEvent.Tag
            Case 0
                LabelMearsurements.verticalAlign = 0
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Left
            Case 1
                LabelMearsurements.verticalAlign = 0
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Right
            Case 2
                LabelMearsurements.verticalAlign = 0
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Center

            Case 3
                LabelMearsurements.verticalAlign = 1
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Left
            Case 4
                LabelMearsurements.verticalAlign = 1
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Right
            Case 5
                LabelMearsurements.verticalAlign = 1
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Center

            Case 6
                LabelMearsurements.verticalAlign = 2
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Left
            Case 7
                LabelMearsurements.verticalAlign = 2
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Right
            Case 8
                LabelMearsurements.verticalAlign = 2
                LabelMearsurements.horizontalAlign = HorizontalAlignment.Center
        End Select

        CreateLabel()

    End Sub

    Private Sub RadMenuButtonItem1_Click(sender As Object, e As EventArgs) Handles RadMenuButtonItem1.Click
        Dim printDialog1 As New System.Windows.Forms.PrintDialog()
        Dim printDocument1 As New System.Drawing.Printing.PrintDocument()
        printDialog1.Document = printDocument1
        printDialog1.AllowSomePages = False
        printDialog1.AllowPrintToFile = False
        printDialog1.PrinterSettings.FromPage = 1
        ' The range covers every preview page, and AllowSomePages keeps the user from narrowing
        ' it.
        printDialog1.PrinterSettings.ToPage = TextControl1.Pages
        printDialog1.UseEXDialog = True
        If printDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The printer and settings picked in the dialog travel on printDocument1; the
            ' uxPrinters and paper lists play no part in printing.
            TextControl1.Print(printDocument1)
        End If

    End Sub

    Private Sub TextControl1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextControl1.MouseDown
        ' This empties the cell that holds the current input position in the preview; outside a
        ' label cell, or with no sheet laid out, nothing is emptied.
        If TextControl1.Tables.GetItem(0)?.Cells.GetItem() Is Nothing Then Exit Sub
        ' GetItem() with no arguments gives the cell at the input position; its row and column
        ' address it again to clear it. The next rebuild reloads the template and writes the text
        ' again, undoing any clears.
        With TextControl1.Tables.GetItem(0)
            Dim nRow = .Cells.GetItem.Row
            Dim nCol = .Cells.GetItem.Column
            .Cells.GetItem(nRow, nCol).Text = ""
        End With

    End Sub


    ''' <summary>
    ''' Switches the preview between one label and a filled sheet.
    ''' </summary>
    Private Sub chkFillSheet_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkFillSheet.ToggleStateChanged
        CreateLabel()
    End Sub

    ''' <summary>
    ''' Maps the list index to its template file name; any index outside 0 to 5, such as no
    ''' selection, returns String.Empty.
    ''' </summary>
    Private Function getDocTemplateName() As String
        Dim fileName As String = String.Empty
        Select Case uxLabelType.SelectedIndex
            Case 0 '5160 - 3 across(2.625 in.) x 10 down(1 in.)
                fileName = "5160.doc"
            Case 1 '5161 - 2 across(4 in.) x 10 down(1 in.)
                fileName = "5161.doc"
            Case 2 '5162 - 2 across(4 in.) x 7 down(1.33 in.)
                fileName = "5162.doc"
            Case 3 '5263 - 2 across(4 in.) x 5 down(2 in.)
                fileName = "5263.doc"
            Case 4 '5266 - 2 across(3.1 in.) x 15 down(.5 in.) (3 lines text max)
                fileName = "5266.doc"
            Case 5 '5366 - 2 across(3.5 in.) x 15 down(.7 in.)
                fileName = "5366.doc"
        End Select

        Return fileName

    End Function


    ''' <summary>
    ''' Only stores the chosen path; the icon appears once a later rebuild, e.g. toggling
    ''' chkPrintIcon, runs with fill sheet on.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        Dim openFileDialog = New System.Windows.Forms.OpenFileDialog()
        openFileDialog.Filter = "Image files (*.jpg, *.jpeg, *.jpe, *.jfif, *.png) | *.jpg; *.jpeg; *.jpe; *.jfif; *.png"

        If openFileDialog.ShowDialog() = DialogResult.OK Then

            txtImageIcon.Text = openFileDialog.FileName

        End If

    End Sub

    Private Sub chkPrint_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkPrintIcon.ToggleStateChanged
        CreateLabel()
    End Sub

    ''' <summary>
    ''' A class, so the one instance created in Load is shared and changed in place by every
    ''' handler.
    ''' </summary>
    Private Class LabelMeasurementsStructure
        Public nMarginLeft As Single
        Public nMarginRight As Single
        Public nMarginTop As Single
        Public nMarginBottom As Single

        Public iColumns As Int16
        Public iRows As Int16

        Public nWidth As Single
        Public nHeight As Single
        Public nSeparator As Single

        ''' <summary>
        ''' Read by CreateLabel: verticalAlign goes to each cell's format and horizontalAlign to the
        ''' paragraph alignment of the filled cells.
        ''' </summary>
        Public verticalAlign As Int32
        Public horizontalAlign As Int32

    End Class

End Class
