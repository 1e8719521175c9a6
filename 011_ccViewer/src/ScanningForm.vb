' Provides a form for scanning pages from a TWAIN scanner into an image viewer, browsing and
' adjusting those pages, and saving them as a TIFF or PDF in the file's archive folder. A scanner
' must be selected before Scan is enabled, and the document toolbar stays disabled until a scan
' adds at least one page. Toolbar handlers read and move the viewer's current image, then mirror
' the 1-based page number and zoom percentage back into the toolbar text boxes. Saving writes the
' file, may upload it to the cloud, records the path in NewName and closes the form.
Imports System.IO
Imports System.Security
Imports Telerik.WinControls.UI
Imports welteTix
Imports DTI.ImageMan
Imports DTI.ImageMan.Twain

Public Class ScanningForm

    ''' <summary>
    ''' When True, saving targets a "\Downloads" subfolder of the file's archive folder, and a file
    ''' saved there is also uploaded to the cloud.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    ''' <summary>
    ''' Passed through ValidFileName to name the archive subfolder, and sent with ClientNo when
    ''' uploading.
    ''' </summary>
    Public FileNo As String = String.Empty
    ''' <summary>
    ''' Supplies ArchivedDocumentsPath for the save folder and DatabasesPath for the upload, so it
    ''' must be set before Save is clicked.
    ''' </summary>
    Public DataPath As DataPaths = Nothing
    Public ClientNo As String = String.Empty
    ''' <summary>
    ''' Holds the full path of the saved file once saving succeeds, and stays empty otherwise, so
    ''' the caller can read it after the form closes.
    ''' </summary>
    Public Shadows NewName As String = String.Empty

    ''' <summary>
    ''' Page-number entry box built in code rather than in the designer. It is hosted in the command
    ''' bar strip during Load and read by its own KeyPress handler.
    ''' </summary>
    Private uxDocPageSelect As New Telerik.WinControls.UI.RadMaskedEditBoxElement

    ''' <summary>
    ''' Shows the current TWAIN source's product name and enables Scan only when a named source
    ''' exists. It then inserts the page box at strip position 9 and disables every document control
    ''' until pages are scanned. Any error shows a message and closes the form.
    ''' </summary>
    Private Sub ScanningForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            If Me.TwainControl1.CurrentSource IsNot Nothing AndAlso TwainControl1.CurrentSource.ProductName <> String.Empty Then
                uxSelectScanner.Text = TwainControl1.CurrentSource.ProductName
                uxScan.Enabled = True
            Else
                uxSelectScanner.Text = "Select Scanner..."
                uxScan.Enabled = False
            End If

            uxDocPageSelect.Name = "uxDocPageSelect"
            uxDocPageSelect.MinSize = New Size(25, 0)
            uxDocPageSelect.MaskType = Telerik.WinControls.UI.MaskType.Numeric
            uxDocPageSelect.Mask = "G"
            uxDocPageSelect.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
            uxDocPageSelect.TextAlign = HorizontalAlignment.Right
            uxDocPageSelect.IncludePrompt = False
            uxDocPageSelect.PromptChar = " "c
            uxDocPageSelect.Value = 0

            Dim commandBarHostItem As New Telerik.WinControls.UI.CommandBarHostItem()
            commandBarHostItem.HostedItem = uxDocPageSelect
            commandBarHostItem.VisibleInStrip = True
            ' The box is created in code, so its Enter-key handler has to be attached by hand
            ' rather than through Handles.
            AddHandler uxDocPageSelect.KeyPress, AddressOf uxDocPageSelect_KeyPress

            Me.CommandBarStripElement1.Items.Insert(9, commandBarHostItem)

            uxSaveImage.Enabled = False

            uxDocFirstPage.Enabled = False
            uxDocFitHeight.Enabled = False
            uxDocFitWidth.Enabled = False
            uxDocLastPage.Enabled = False
            uxDocNextPage.Enabled = False
            uxDocPagePrevious.Enabled = False
            uxDocPageSelect.Enabled = False
            uxDocPageTotal.Enabled = False
            uxDocRotateLeft.Enabled = False
            uxDocRotateRight.Enabled = False
            uxDocZoomInPage.Enabled = False
            uxDocZoomManual.Enabled = False
            uxDocZoomOutPage.Enabled = False

        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ ScanningForm_Load")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, jumps to the typed page by returning to the first image and stepping forward. For
    ''' example, typing 5 with 3 images clamps to 3, so MoveFirst is followed by two MoveNext calls.
    ''' Typing 0 is raised to 1.
    ''' </summary>
    Private Sub uxDocPageSelect_KeyPress(sender As Object, e As KeyPressEventArgs)
        Try
            If e.KeyChar = ChrW(Keys.Return) Then
                Dim iPage As Integer = 0
                If uxDocPageSelect.Text <> "0" Then iPage = CInt(uxDocPageSelect.Text)
                If iPage > Me.viewer1.Images.Count Then
                    iPage = Me.viewer1.Images.Count
                ElseIf iPage < 1 Then
                    iPage = 1
                End If
                ' Layout is suspended so that each step of the walk to the target page does not
                ' cause its own layout pass.
                Me.viewer1.SuspendLayout()
                Me.viewer1.Images.MoveFirst()
                For x As Integer = 2 To iPage
                    Me.viewer1.Images.MoveNext()
                Next
                Me.viewer1.ResumeLayout()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ PageSelect_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the viewer to fit height, then reads back the zoom level it produced so the zoom box
    ''' shows the actual percentage.
    ''' </summary>
    Private Sub uxDocFitHeight_Click(sender As Object, e As EventArgs) Handles uxDocFitHeight.Click
        Try
            Dim iZoomLevel As Integer = 100
            Dim ScaleMode As Winforms.ScaleMode = Winforms.ScaleMode.FitHeight
            Me.viewer1.AutoScaleMode = ScaleMode
            iZoomLevel = CInt(Me.viewer1.ZoomLevel)
            uxDocZoomManual.Text = iZoomLevel.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ FitHeight")
        End Try
    End Sub

    ''' <summary>
    ''' Same as fit height but fits the page width, and the resulting zoom is likewise copied into
    ''' the zoom box.
    ''' </summary>
    Private Sub uxDocFitWidth_Click(sender As Object, e As EventArgs) Handles uxDocFitWidth.Click
        Try
            Dim iZoomLevel As Integer = 100
            Dim ScaleMode As Winforms.ScaleMode = Winforms.ScaleMode.FitWidth
            Me.viewer1.AutoScaleMode = ScaleMode
            iZoomLevel = CInt(Me.viewer1.ZoomLevel)
            uxDocZoomManual.Text = iZoomLevel.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ FitWidth")
        End Try
    End Sub

    ''' <summary>
    ''' Rotates the current image by 90 degrees with a white fill and replaces it in the viewer's
    ''' image list at the same index.
    ''' </summary>
    Private Sub uxDocRotateLeft_Click(sender As Object, e As EventArgs) Handles uxDocRotateLeft.Click
        Try
            Dim newImage As ImImage = New Commands.RotateCommand(90.0F, Color.White).Process(Me.viewer1.Images.Item(Me.viewer1.Images.CurrentImageIndex))
            Me.viewer1.Images.Item(Me.viewer1.Images.CurrentImageIndex) = newImage
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ RotateLeft")
        End Try
    End Sub

    ''' <summary>
    ''' Uses 270 degrees instead of 90; otherwise identical to the other rotate handler.
    ''' </summary>
    Private Sub uxDocRotateRight_Click(sender As Object, e As EventArgs) Handles uxDocRotateRight.Click
        Try
            Dim newImage As ImImage = New Commands.RotateCommand(270.0F, Color.White).Process(Me.viewer1.Images.Item(Me.viewer1.Images.CurrentImageIndex))
            Me.viewer1.Images.Item(Me.viewer1.Images.CurrentImageIndex) = newImage
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ RotateRight")
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, applies the typed zoom clamped to 25–400. For example, 500 becomes 400 and 10
    ''' becomes 25.
    ''' </summary>
    Private Sub uxDocZoomManual_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxDocZoomManual.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Return) Then
                Dim iZoomEntry As Integer = CInt(uxDocZoomManual.Text)
                If iZoomEntry < 25 Then
                    iZoomEntry = 25
                ElseIf iZoomEntry > 400 Then
                    iZoomEntry = 400
                End If
                Me.viewer1.ZoomLevel = iZoomEntry
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ ZoomManual_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a preset from the list sets the zoom directly from the item's text, with no
    ''' clamping.
    ''' </summary>
    Private Sub uxDocZoomManual_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxDocZoomManual.SelectedIndexChanged
        If uxDocZoomManual.SelectedItem IsNot Nothing Then
            Me.viewer1.ZoomLevel = CInt(uxDocZoomManual.SelectedItem.Text)
        End If
    End Sub

    Private Sub uxDocFirstPage_Click(sender As Object, e As EventArgs) Handles uxDocFirstPage.Click
        Try
            Me.viewer1.Images.MoveFirst()
            uxDocPageSelect.Text = "1"
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ FirstPage")
        End Try
    End Sub

    ''' <summary>
    ''' Moves back only when not already on the first image, so the page box keeps showing 1 at the
    ''' start. The box always shows the zero-based index plus one.
    ''' </summary>
    Private Sub uxDocPagePrevious_Click(sender As Object, e As EventArgs) Handles uxDocPagePrevious.Click
        Try
            Dim iPage As Integer = 1
            If Me.viewer1.Images.CurrentImageIndex > 0 Then
                Me.viewer1.Images.MovePrevious()
            End If
            iPage = Me.viewer1.Images.CurrentImageIndex + 1
            uxDocPageSelect.Text = iPage.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ PreviousPage")
        End Try
    End Sub

    ''' <summary>
    ''' Moves forward only when the index is below Count - 1. For example, with 3 images at index 2
    ''' nothing moves and the box stays at 3.
    ''' </summary>
    Private Sub uxDocNextPage_Click(sender As Object, e As EventArgs) Handles uxDocNextPage.Click
        Try
            Dim iPage As Integer = 1
            If Me.viewer1.Images.CurrentImageIndex < Me.viewer1.Images.Count - 1 Then
                Me.viewer1.Images.MoveNext()
            End If
            iPage = Me.viewer1.Images.CurrentImageIndex + 1
            uxDocPageSelect.Text = iPage.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ NextPage")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the last image and shows its 1-based number, which equals the image count.
    ''' </summary>
    Private Sub uxDocLastPage_Click(sender As Object, e As EventArgs) Handles uxDocLastPage.Click
        Try
            Dim iPage As Integer = 1
            Me.viewer1.Images.MoveLast()
            iPage = Me.viewer1.Images.CurrentImageIndex + 1
            uxDocPageSelect.Text = iPage.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ LastPage")
        End Try
    End Sub

    ''' <summary>
    ''' Multiplies the zoom by 1.5 and caps it at 400. For example, 100 becomes 150, and 300 becomes
    ''' 450, which is capped to 400. The result is written back to the zoom box.
    ''' </summary>
    Private Sub uxDocZoomInPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomInPage.Click
        Try
            Dim iZoomLevel As Integer = 100
            Dim CurrentZoom As Integer = CInt(Me.viewer1.ZoomLevel * 1.5)
            If CurrentZoom > 400 Then CurrentZoom = 400
            Me.viewer1.ZoomLevel = CurrentZoom
            iZoomLevel = CurrentZoom
            uxDocZoomManual.Text = iZoomLevel.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ ZoomIn")
        End Try
    End Sub

    ''' <summary>
    ''' Divides the zoom by 1.5 and floors it at 25. For example, 100 becomes 67 after CInt
    ''' rounding, and 30 becomes 20, which is raised to 25.
    ''' </summary>
    Private Sub uxDocZoomOutPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomOutPage.Click
        Try
            Dim iZoomLevel As Integer = 100
            Dim CurrentZoom As Integer = CInt(Me.viewer1.ZoomLevel / 1.5)
            If CurrentZoom < 25 Then CurrentZoom = 25
            Me.viewer1.ZoomLevel = CurrentZoom
            iZoomLevel = CurrentZoom
            uxDocZoomManual.Text = iZoomLevel.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ ZoomOut")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the scanner chooser and then repeats the Load check, so Scan is enabled only if a
    ''' named source is now current.
    ''' </summary>
    Private Sub uxSelectScanner_Click(sender As Object, e As EventArgs) Handles uxSelectScanner.Click
        Try
            TwainControl1.SelectScanner()
            If Me.TwainControl1.CurrentSource IsNot Nothing AndAlso TwainControl1.CurrentSource.ProductName <> String.Empty Then
                uxSelectScanner.Text = TwainControl1.CurrentSource.ProductName
                uxScan.Enabled = True
            Else
                uxSelectScanner.Text = "Select Scanner..."
                uxScan.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ SelectScanner")
        End Try
    End Sub

    ''' <summary>
    ''' Scans pages until ScanPage returns Nothing, with a limit of 99 pages. Each page is appended
    ''' to the viewer, so repeated scans add to the pages already there. The command bar is disabled
    ''' during the scan and re-enabled on both the normal path and the error path.
    ''' </summary>
    Private Sub uxScan_Click(sender As Object, e As EventArgs) Handles uxScan.Click
        Try
            Dim image As Image = Nothing
            Me.RadCommandBar1.Enabled = False
            TwainControl1.MaxPages = 99
            image = TwainControl1.ScanPage()

            While image IsNot Nothing
                viewer1.Images.Add(New ImImage(CType(image, System.Drawing.Bitmap)))
                image = TwainControl1.ScanPage()
            End While

            Me.RadCommandBar1.Enabled = True

            ' Enables or disables the document controls depending on whether any pages now exist.
            ' When pages exist, the page box is reset to 1 and the total is shown as " of N".
            If viewer1.Images.Count = 0 Then
                uxSaveImage.Enabled = False

                uxDocFirstPage.Enabled = False
                uxDocFitHeight.Enabled = False
                uxDocFitWidth.Enabled = False
                uxDocLastPage.Enabled = False
                uxDocNextPage.Enabled = False
                uxDocPagePrevious.Enabled = False
                uxDocPageSelect.Enabled = False
                uxDocPageTotal.Enabled = False
                uxDocRotateLeft.Enabled = False
                uxDocRotateRight.Enabled = False
                uxDocZoomInPage.Enabled = False
                uxDocZoomManual.Enabled = False
                uxDocZoomOutPage.Enabled = False
            Else
                uxSaveImage.Enabled = True

                uxDocFirstPage.Enabled = True
                uxDocFitHeight.Enabled = True
                uxDocFitWidth.Enabled = True
                uxDocLastPage.Enabled = True
                uxDocNextPage.Enabled = True
                uxDocPagePrevious.Enabled = True
                uxDocPageSelect.Enabled = True
                uxDocPageSelect.Text = "1"
                uxDocPageTotal.Enabled = True
                uxDocPageTotal.Text = " of " + viewer1.Images.Count.ToString
                uxDocRotateLeft.Enabled = True
                uxDocRotateRight.Enabled = True
                uxDocZoomInPage.Enabled = True
                uxDocZoomManual.Enabled = True
                uxDocZoomOutPage.Enabled = True

            End If
        Catch ex As Exception
            Me.RadCommandBar1.Enabled = True
            MessageBox.Show(ex.Message + " @ Scan")
        End Try
        ' Placed after the Try block, so the TWAIN source is closed whether the scan succeeded or
        ' failed.
        TwainControl1.CloseSource()
    End Sub

    ''' <summary>
    ''' Asks for a .tif or .pdf path, starting in the file's archive folder and creating that folder
    ''' if it is missing. It then saves all viewer pages with Deflate TIFF compression, uploads the
    ''' file when required, sets NewName and closes the form.
    ''' </summary>
    Private Sub uxSaveImage_Click(sender As Object, e As EventArgs) Handles uxSaveImage.Click
        Try
            Dim S As String = String.Empty
            Dim fName As String = welteTix.HelperFunctions.ValidFileName(FileNo)
            Using fDialog As New SaveFileDialog
                fDialog.Filter = "tif files (*.tif)|*.tif|pdf files (*.pdf)|*.pdf"
                fDialog.FilterIndex = 1
                fDialog.RestoreDirectory = True
                If DocsInCloud Then
                    If Not Directory.Exists(DataPath.ArchivedDocumentsPath + fName + "\Downloads") Then
                        Directory.CreateDirectory(DataPath.ArchivedDocumentsPath + fName + "\Downloads")
                    End If
                    fDialog.InitialDirectory = DataPath.ArchivedDocumentsPath + fName + "\Downloads"
                Else
                    If Not Directory.Exists(DataPath.ArchivedDocumentsPath + fName) Then
                        Directory.CreateDirectory(DataPath.ArchivedDocumentsPath + fName)
                    End If
                    fDialog.InitialDirectory = DataPath.ArchivedDocumentsPath + fName
                End If

                If fDialog.ShowDialog = DialogResult.OK Then
                    S = fDialog.FileName
                Else
                    ' Cancelling the dialog leaves the handler here; the Using block still
                    ' disposes the dialog, and NewName stays unchanged.
                    Exit Sub
                End If
            End Using

            If S <> String.Empty Then
                Dim enc As New Codecs.TifEncoder()
                enc.Compression = Codecs.TifCompression.Deflate
                ' For a PDF, the pages are first written as TIFF into memory, and that stream is
                ' handed to ConvertImagetoPDF, which writes the file at S.
                If Path.GetExtension(S).ToLower = ".pdf" Then
                    Using newStream As New MemoryStream
                        Me.viewer1.Save(newStream, enc)
                        welteTix.HelperFunctions.ConvertImagetoPDF(newStream, S)
                    End Using
                Else
                    Me.viewer1.Save(S, enc)
                End If
            End If

            ' Success is judged by whether the file exists on disk afterwards, which covers both
            ' the TIFF and the PDF paths.
            If File.Exists(S) = False Then
                MessageBox.Show("Could Not save image.")
            Else
                ' Uploads only when the chosen folder exactly matches the Downloads path string. A
                ' file saved anywhere else is kept locally only, even in cloud mode.
                If DocsInCloud AndAlso Path.GetDirectoryName(S) = DataPath.ArchivedDocumentsPath + fName + "\Downloads" Then
                    Dim CD As New welteTix.ccData
                    CD?.UploadDocumentToCloud(ClientNo, FileNo, S, DataPath.DatabasesPath)
                End If
                NewName = S
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + " @ SaveImage")
        End Try
    End Sub


    ''' <summary>
    ''' The TWAIN event handlers below only write the event name to the console; scanning itself is
    ''' driven by the ScanPage loop in the Scan handler.
    ''' </summary>
    Private Sub TwainControl1_PageScanned(sender As Object, e As PageScannedEventArgs) Handles TwainControl1.PageScanned
        Console.WriteLine("PageScanned")
    End Sub

    Private Sub TwainControl1_ScanCancelled(sender As Object, e As EventArgs) Handles TwainControl1.ScanCancelled
        Console.WriteLine("ScanCanceled")
    End Sub

    Private Sub TwainControl1_ScanCloseRequest(sender As Object, e As EventArgs) Handles TwainControl1.ScanCloseRequest
        Console.WriteLine("ScanCloseRequest")
    End Sub

    Private Sub TwainControl1_ScanComplete(sender As Object, e As EventArgs) Handles TwainControl1.ScanComplete
        Console.WriteLine("ScanComplete")
    End Sub

End Class
