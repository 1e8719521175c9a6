' Provides the row styling for the documents and e-mails grids, and the page, zoom and rotate
' buttons of the document viewer tabs. Each navigation and zoom handler reads the selected tab of
' uxViewerPageView, where Controls(0) is the viewer and Controls(1) is a RadCommandBar whose
' Controls(0) shows the page number and whose Controls(1) shows the zoom. The handler then
' branches on the viewer's type: a TX TextControl, a Spire PdfDocumentViewer or an ImageMan
' Viewer. After the move it reads the actual page or zoom back from the viewer and writes it into
' that bar. TextControl and ImageMan zoom is an integer percent, while Spire zoom is a factor
' where 1 means 100 percent. Both rotate handlers share the _rotateAngle field.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports TXTextControl.DocumentServer.TextMarks
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports welteTix
Imports DataLayer
Imports Newtonsoft.Json.Linq
Imports dalreZa
Imports Telerik.WinControls
Imports System.IO.Compression


Partial Public Class DocsPanelControl
    Inherits UserControl

#Region " Docs Grid "

    ''' <summary>
    ''' Runs for every cell of both grids. Grid cell elements are reused while scrolling, so every
    ''' property set in one case is set or reset in the others too. Otherwise a grey background or a
    ''' file icon would carry over to an unrelated row.
    ''' </summary>
    Private Sub uxDocsGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGrid.CellFormatting, uxEmailsGrid.CellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement Then Exit Sub
        Try

            ' Sets a minimum row height of 27 for every formatted row.
            e.Row.MinHeight = 27

            ' OrElse stops at the first true test, so Value is only read when the cell exists. A
            ' missing or empty "Opened" value leaves the row enabled and white. Any other text
            ' disables it and greys it.
            If e.Row.Cells Is Nothing OrElse
                e.Row.Cells("Opened").Value Is Nothing OrElse
                e.Row.Cells("Opened").Value.ToString = String.Empty Then

                e.CellElement.Enabled = True
                e.CellElement.BackColor = Color.White

            Else

                e.CellElement.Enabled = False
                e.CellElement.BackColor = Color.LightGray

            End If

            If e.Column.Name.ToLower = "docname" Then

                ' Only the "docname" column gets an icon, taken from the Documents item bound to
                ' the row.
                Dim d = CType(e.Row.DataBoundItem, Documents)

                If d Is Nothing = False Then
                    ' Path.GetExtension keeps the dot, for example "report.pdf" gives ".pdf". For
                    ' a name with no extension it gives an empty string, which the next line turns
                    ' into ".". That "." then becomes its own icon key.
                    Dim ext = Path.GetExtension(d.Name)

                    If ext.IndexOf(".") = -1 Then ext = "." & ext

                    ' Caches one icon per extension in the shared MainForm.ImageList1. Each
                    ' extension is fetched from IconClass once, and every later row with that
                    ' extension reuses the cached bitmap.
                    If MainForm.ImageList1.Images.ContainsKey(ext) = False Then

                        MainForm.ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)

                    End If

                    CType(e.CellElement, LightVisualElement).Image = MainForm.ImageList1.Images(ext)
                    CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText

                Else

                    ' A row with no bound item clears any icon left on the reused element.
                    e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)

                End If

            Else

                ' Cells of every other column clear the icon properties for the same reuse reason.
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)

            End If

            ' Compares the exact type, so only plain command cells are handled here.
            If e.CellElement.GetType = GetType(GridCommandCellElement) Then

                Dim cell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

                If cell Is Nothing = False Then

                    ' Treats the first child element as the command button. If that button carries
                    ' an image, its fill and border are collapsed so that only the image shows.
                    Dim ele1 = CType(CType(e.CellElement.Children(0), RadButtonElement), RadButtonItem)

                    If ele1.Image Is Nothing = False Then

                        cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

                    End If

                End If

            End If

        Catch ex As Exception
            ' Any failure while formatting shows its message. Because formatting runs per cell,
            ' one bad row can raise a box for each of its cells.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region


#Region " Viewer Controls "

    ''' <summary>
    ''' Rejects any edit whose new text contains a non-numeric character. Empty text passes, because
    ''' Any is false on an empty string, and the KeyPress handler skips empty text.
    ''' </summary>
    Private Sub uxDocZoomManual_TextChanging(sender As Object, e As TextChangingEventArgs)

        e.Cancel = e.NewValue.Any(Function(character) Not Char.IsNumber(character))

    End Sub

    ''' <summary>
    ''' Jumps to the first page of whichever viewer the selected tab holds, then sets the page box
    ''' to "1".
    ''' </summary>
    Private Sub uxDocFirstPage_Click(sender As Object, e As EventArgs)

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                Dim pos As InputPosition
                pos = tx.InputPosition 'get the current input position
                ' InputPosition takes page, line and column. Setting it moves the caret but the
                ' view is scrolled separately on the next line.
                tx.InputPosition = New InputPosition(1, 1, 0) 'set page position

                tx.ScrollLocation = tx.InputPosition.Location

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                'go to first page at the document
                viewer.GoToPage(1)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' The ImageMan viewer treats each image in its collection as a page, so the first
                ' page is the first image.
                viewer.Images.MoveFirst()

            End If

            TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(0).Text = "1"

        End If

    End Sub

    ''' <summary>
    ''' Steps back one page when not already on the first. curpage stays 1 if no known viewer type
    ''' matches.
    ''' </summary>
    Private Sub uxDocPagePrevious_Click(sender As Object, e As EventArgs)

        Dim curpage As Integer = 1

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                Dim inputPosition = tx.InputPosition

                If inputPosition.Page > 1 Then

                    tx.InputPosition = New InputPosition(inputPosition.Page - 1, 1, 0)
                    tx.ScrollLocation = tx.InputPosition.Location

                End If

                ' Reads the page back from the control after the move, so the box shows where the
                ' caret really is.
                curpage = tx.InputPosition.Page

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                If viewer.CurrentPageNumber > 1 Then

                    viewer.GoToPage(viewer.CurrentPageNumber - 1)

                End If

                curpage = viewer.CurrentPageNumber

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' ImageMan indexes are zero-based, so index 0 is the first page. The displayed
                ' number is the index plus one: from index 2, MovePrevious gives index 1 and the
                ' box shows "2".
                If viewer.Images.CurrentImageIndex > 0 Then

                    viewer.Images.MovePrevious()

                End If

                curpage = viewer.Images.CurrentImageIndex + 1

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(0).Text = curpage.ToString

    End Sub

    ''' <summary>
    ''' Steps forward one page when the viewer is not already on the last.
    ''' </summary>
    Private Sub uxDocNextPage_Click(sender As Object, e As EventArgs)

        Dim curpage As Integer = 1

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                Dim inputPosition = tx.InputPosition

                ' tx.Pages is the page count, so the caret only moves when a later page exists.
                If inputPosition.Page < tx.Pages Then

                    tx.InputPosition = New InputPosition(inputPosition.Page + 1, 1, 0)
                    tx.ScrollLocation = tx.InputPosition.Location

                End If

                curpage = tx.InputPosition.Page

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                ' Spire page numbers are one-based, from 1 to PageCount.
                If viewer.CurrentPageNumber < viewer.PageCount Then

                    viewer.GoToPage(viewer.CurrentPageNumber + 1)

                End If

                curpage = viewer.CurrentPageNumber

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' Count - 1 is the last index. With three images at index 2 nothing moves and the
                ' box shows "3".
                If viewer.Images.CurrentImageIndex < viewer.Images.Count - 1 Then

                    viewer.Images.MoveNext()

                End If

                curpage = viewer.Images.CurrentImageIndex + 1

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(0).Text = curpage.ToString

    End Sub

    ''' <summary>
    ''' Jumps to the last page and then reads the resulting page back for the box.
    ''' </summary>
    Private Sub uxDocLastPage_Click(sender As Object, e As EventArgs)

        Dim curpage As Integer = 1

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                Dim pos As InputPosition
                pos = tx.InputPosition 'get the current input position
                ' tx.Pages is also the number of the last page.
                tx.InputPosition = New InputPosition(tx.Pages, 1, 0) 'set page position

                tx.ScrollLocation = tx.InputPosition.Location

                curpage = tx.InputPosition.Page

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)
                viewer.GoToPage(viewer.PageCount)
                curpage = viewer.CurrentPageNumber

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
                viewer.Images.MoveLast()
                curpage = viewer.Images.CurrentImageIndex + 1

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(0).Text = curpage.ToString

    End Sub

    ''' <summary>
    ''' Zooms in for PDF and image viewers and writes the new percent to the zoom box. zoom stays
    ''' 100 when no known viewer matches.
    ''' </summary>
    Private Sub uxDocZoomInPage_Click(sender As Object, e As EventArgs)

        Dim zoom As Integer = 100

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                ' For a TextControl this does not zoom. It cycles FormattingPrinter from the
                ' current printer to "Display", then to "Standard", and back to the current
                ' printer. Any other value matches no case and is left alone.
                Select Case tx.FormattingPrinter
                    Case _currentPrinter.PrinterName
                        tx.FormattingPrinter = "Display"
                    Case "Display"
                        tx.FormattingPrinter = "Standard"
                    Case "Standard"
                        tx.FormattingPrinter = _currentPrinter.PrinterName
                End Select

                ' Leaves before the zoom box is written, so its text is unchanged for text
                ' documents.
                Exit Sub

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                ' PDF zoom rises in steps of 0.25, capped at 4 (400 percent). For example, 3.9
                ' gives 4.15, which is capped to 4 and shown as "400".
                Dim z As Single = viewer.ZoomFactor + 0.25
                If z > 4 Then z = 4

                viewer.ZoomFactor = z

                zoom = CInt(z * 100)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' Image zoom grows by half each click, capped at 400. From 100 it goes 150, 225,
                ' then 338 (CInt rounds 337.5 to even), then 400 (507 capped).
                Dim z As Integer = CInt(viewer.ZoomLevel * 1.5)
                If z > 400 Then z = 400

                viewer.ZoomLevel = z

                zoom = z

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(1).Text = zoom.ToString

    End Sub

    ''' <summary>
    ''' Zooms out all three viewer types, with the TextControl included here.
    ''' </summary>
    Private Sub uxDocZoomOutPage_Click(sender As Object, e As EventArgs)

        Dim zoom As Integer = 100

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                ' Divides by 1.5 with a floor of 25. From 100 it goes 67, 45, 30, then 25 (20
                ' raised to the floor).
                Dim z As Integer = CInt(tx.ZoomFactor / 1.5)
                If z < 25 Then z = 25

                tx.ZoomFactor = z

                zoom = z

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                ' PDF zoom drops in steps of 0.25, with a floor of 0.25 (25 percent).
                Dim z As Single = viewer.ZoomFactor - 0.25
                If z < 0.25 Then z = 0.25

                viewer.ZoomFactor = z

                zoom = CInt(z * 100)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' Uses the same divide-by-1.5 and floor-of-25 rule as the text branch.
                Dim z As Integer = CInt(viewer.ZoomLevel / 1.5)
                If z < 25 Then z = 25

                viewer.ZoomLevel = z

                zoom = z

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(1).Text = zoom.ToString

    End Sub

    ''' <summary>
    ''' Only PDF and image viewers have a fit mode here. For a TextControl the box is set to 100.
    ''' </summary>
    Private Sub uxDocFitHeight_Click(sender As Object, e As EventArgs)

        Dim zoom As Integer = 100

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)
                ' Spire's FitPage mode fits the whole page. The resulting factor is read back
                ' afterwards and shown as a percent.
                viewer.ZoomMode = Spire.PdfViewer.Forms.ZoomMode.FitPage
                zoom = CInt(viewer.ZoomFactor * 100)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
                ' The ImageMan viewer scales to the height, and its resulting ZoomLevel is shown.
                viewer.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.FitHeight
                zoom = CInt(viewer.ZoomLevel)

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(1).Text = zoom.ToString

    End Sub

    ''' <summary>
    ''' Same pattern as fit height, but it fits the page width.
    ''' </summary>
    Private Sub uxDocFitWidth_Click(sender As Object, e As EventArgs)

        Dim zoom As Integer = 100

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)
                viewer.ZoomMode = Spire.PdfViewer.Forms.ZoomMode.FitWidth
                zoom = CInt(viewer.ZoomFactor * 100)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
                viewer.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.FitWidth
                zoom = CInt(viewer.ZoomLevel)

            End If

        End If

        TryCast(uxViewerPageView.SelectedPage.Controls(1), RadCommandBar).Controls(1).Text = zoom.ToString

    End Sub

    ''' <summary>
    ''' Turns a PDF one step back. On Error Resume Next skips any statement that fails and carries
    ''' on, so errors from the viewer are silent.
    ''' </summary>
    Private Sub uxDocRotateLeft_Click(sender As Object, e As EventArgs)
        On Error Resume Next

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                ' _rotateAngle is a single field of the control, from 0 to 3, and it is passed
                ' straight to Rotate. Stepping back from 0 wraps to 3. Switching tabs keeps the
                ' last angle.
                _rotateAngle -= 1

                If _rotateAngle < 0 Then _rotateAngle = 3

                viewer.Rotate(_rotateAngle)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns a PDF one step forward, with the same silent error handling as rotate left.
    ''' </summary>
    Private Sub uxDocRotateRight_Click(sender As Object, e As EventArgs)
        On Error Resume Next

        If uxViewerPageView.SelectedPage Is Nothing = False Then

            If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                _rotateAngle += 1

                ' Stepping forward from 3 wraps to 0.
                If _rotateAngle > 3 Then _rotateAngle = 0

                viewer.Rotate(_rotateAngle)

            ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                ' Images always turn by a fixed 270, and only the image that is current.
                ' _rotateAngle is not used here. Rotate left has no image branch.
                Dim rotateCommand As New DTI.ImageMan.Commands.RotateCommand(270)
                ' Process returns a rotated image built from the current one.
                Dim im = rotateCommand.Process(viewer.Images(viewer.Images.CurrentImageIndex))

                ' Storing the result at the same index replaces that page in the collection, so
                ' the viewer shows the turned image.
                viewer.Images(viewer.Images.CurrentImageIndex) = im

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies a typed zoom when Enter is pressed. The TextChanging handler has already limited the
    ''' text to digits.
    ''' </summary>
    Private Sub uxDocZoomManual_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then

            Dim zoomddl As RadDropDownListElement = TryCast(sender, RadDropDownListElement)

            If zoomddl Is Nothing = False AndAlso zoomddl.TextBox.Text <> String.Empty Then

                If uxViewerPageView.SelectedPage Is Nothing = False Then

                    If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                        Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                        ' Clamps the percent to the range 25 to 400.
                        Dim z As Integer = CInt(zoomddl.TextBox.Text)
                        If z < 25 Then
                            z = 25
                        ElseIf z > 400 Then
                            z = 400
                        End If

                        tx.ZoomFactor = z

                    ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                        Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                        ' Converts the percent to Spire's factor, for example "150" gives 1.5,
                        ' then clamps it to 0.25 through 4.
                        Dim z As Single = CInt(zoomddl.TextBox.Text) * 0.01
                        If z < 0.25 Then
                            z = 0.25
                        ElseIf z > 4 Then
                            z = 4
                        End If

                        viewer.ZoomFactor = z

                    ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                        Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                        Dim z As Integer = CInt(zoomddl.TextBox.Text)
                        If z < 25 Then
                            z = 25
                        ElseIf z > 400 Then
                            z = 400
                        End If

                        viewer.ZoomLevel = z

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies a zoom picked from the list. The item text is read as a percent and, unlike typed
    ''' values, is not clamped.
    ''' </summary>
    Private Sub uxDocZoomManual_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs)
        Dim zoomddl As RadDropDownListElement = TryCast(sender, RadDropDownListElement)

        If zoomddl Is Nothing = False AndAlso zoomddl.SelectedItem Is Nothing = False Then

            If uxViewerPageView.SelectedPage Is Nothing = False Then

                If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                    Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)
                    tx.ZoomFactor = CInt(zoomddl.SelectedItem.Text)

                ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                    Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)
                    ' Multiplying by 0.01 turns the percent into Spire's factor.
                    viewer.ZoomFactor = CInt(zoomddl.SelectedItem.Text) * 0.01

                ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                    Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
                    viewer.ZoomLevel = CInt(zoomddl.SelectedItem.Text)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves to a typed page number when Enter is pressed. The number is clamped to the pages of
    ''' the current viewer.
    ''' </summary>
    Private Sub uxDocPageSelect_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then

            Dim txtBox As RadMaskedEditBoxElement = TryCast(sender, RadMaskedEditBoxElement)

            If txtBox Is Nothing = False Then


                Dim pg As Integer = 0

                ' A typed 0, or a box with no number, leaves 0, which the clamps below raise to 1.
                Integer.TryParse(txtBox.Text, pg)

                If uxViewerPageView.SelectedPage Is Nothing = False Then

                    If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TextControl Then

                        Dim tx As TextControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TextControl)

                        Dim pos As InputPosition
                        pos = tx.InputPosition 'get the current input position

                        ' Clamps the number to the document, for example 12 in a 10-page document
                        ' becomes 10.
                        If pg > tx.Pages Then
                            pg = tx.Pages
                        ElseIf pg < 1 Then
                            pg = 1
                        End If

                        tx.InputPosition = New InputPosition(pg, 1, 0) 'set page position

                        tx.ScrollLocation = tx.InputPosition.Location


                    ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is Spire.PdfViewer.Forms.PdfDocumentViewer Then

                        Dim viewer As Spire.PdfViewer.Forms.PdfDocumentViewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), Spire.PdfViewer.Forms.PdfDocumentViewer)

                        If pg > viewer.PageCount Then
                            pg = viewer.PageCount
                        ElseIf pg < 1 Then
                            pg = 1
                        End If

                        viewer.GoToPage(pg)

                    ElseIf TypeOf uxViewerPageView.SelectedPage.Controls(0) Is DTI.ImageMan.Winforms.Viewer Then

                        Dim viewer As DTI.ImageMan.Winforms.Viewer = TryCast(uxViewerPageView.SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)

                        If pg > viewer.Images.Count Then
                            pg = viewer.Images.Count
                        ElseIf pg < 1 Then
                            pg = 1
                        End If

                        ' Reaches the page by starting at the first image and calling MoveNext pg
                        ' - 1 times. For pg = 3 that is two moves, ending at index 2.
                        ' SuspendLayout and ResumeLayout bracket the walk to defer layout until
                        ' the last move.
                        viewer.SuspendLayout()
                        viewer.Images.MoveFirst()
                        For p = 2 To pg
                            viewer.Images.MoveNext()
                        Next
                        viewer.ResumeLayout()
                    End If

                End If

            End If

        End If

    End Sub

#End Region


End Class
