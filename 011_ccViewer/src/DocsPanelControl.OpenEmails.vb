' Opens each email selected in the emails grid as a tab in the viewer page view, or switches to an
' existing tab whose caption already equals the document name. For cloud-held documents it first
' removes any local copy from the matter's Downloads folder and downloads a fresh one. Each new
' tab holds an email viewer control plus a command bar whose Print and Email drop-downs call
' handlers on this control. The Email handlers rebuild the file path from the selected tab's
' caption, so a tab's caption must stay equal to the document's file name.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix
Imports System.IO
Imports dalreZa.MySettingFile

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Walks every selected grid row; rows whose bound item is Nothing are skipped, and rows
    ''' already shown in a tab only cause that tab to be selected, so no document gets a second tab.
    ''' </summary>
    Private Sub OpenSelectedEmails()

        For Each aRow As GridViewRowInfo In uxEmailsGrid.SelectedRows
            Dim aDocument As Documents = aRow.DataBoundItem
            If Not aDocument Is Nothing Then
                Dim alreadyOpen As Boolean = False
                For Each vPage As RadPageViewPage In uxViewerPageView.Pages
                    ' Matching is by caption only and ignores case, so "Letter.msg" and
                    ' "LETTER.MSG" count as the same open document, whatever file number the
                    ' existing tab belongs to.
                    If String.Compare(vPage.Text, aDocument.Name, True) = 0 Then
                        alreadyOpen = True
                        uxViewerPageView.SelectedPage = vPage
                        ' The first matching tab wins; later tabs with the same caption are not
                        ' checked.
                        Exit For
                    End If
                Next
                If Not alreadyOpen Then

                    ' Local (non-cloud) documents are opened in place, so no download step is
                    ' needed for them.
                    If _docsInCloud Then
                        ' The paths here are plain concatenations with no separator added after
                        ' ArchivedDocumentsPath, so that setting must already end with a backslash
                        ' for the Downloads folder to land inside the archive.
                        Dim matterDir As String = HelperFunctions.ValidFileName(_fileNo)
                        ' Deleting the cached copy makes the following existence check pass, so a
                        ' fresh copy is always fetched; if the file is locked, File.Delete throws
                        ' and the loop stops at this row.
                        If File.Exists(_dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads\" & aDocument.Name) Then
                            File.Delete(_dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads\" & aDocument.Name)
                        End If
                        'Ensure we have the very latest version of the request document
                        If Not File.Exists(_dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads\" & aDocument.Name) Then
                            Dim ccDocs As New ccData
                            If Not ccDocs Is Nothing Then
                                ' The Downloads folder is created on first use because the
                                ' download is given only a target folder path ending in a
                                ' backslash.
                                If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads") Then
                                    Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads")
                                End If
                                ' The download is keyed by client number, file number and document
                                ' Id, not by name, and writes into the matter's Downloads folder
                                ' where the Email handlers later look for it.
                                ccDocs.DownloadDocumentFromCloud(_clientNo, _fileNo, aDocument.Id, _dataPaths.ArchivedDocumentsPath & matterDir & "\Downloads\", _dataPaths.DatabasesPath)
                            End If
                        End If
                    End If

                    ' The item is marked as opened before its tab exists, and this happens for
                    ' local documents too.
                    aDocument.Opened = "Opened"
                    Dim fExt As String = Path.GetExtension(aDocument.Name).ToUpper

                    Dim aPage As New RadPageViewPage
                    ' The page name joins the file number and document name, while the visible
                    ' text is the bare name that the duplicate check and the Email handlers rely
                    ' on.
                    aPage.Name = _fileNo & "_" & aDocument.Name & "_ViewerPage"
                    aPage.Text = aDocument.Name
                    aPage.TextAlignment = ContentAlignment.MiddleLeft
                    aPage.Font = uxViewerPageView.Font
                    aPage.Visible = True
                    uxViewerPageView.Pages.Add(aPage)
                    ' The strip item for the new page is taken as the last entry in
                    ' ViewElement.Items, which holds only because Pages.Add appends; the border
                    ' colour is copied from the strip's content area so the tab matches the
                    ' content frame.
                    CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).DrawBorder = True
                    CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).BorderColor = TryCast(uxViewerPageView.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).ContentArea.BorderColor
                    CType(uxViewerPageView.ViewElement.Items(uxViewerPageView.Pages.Count - 1), LightVisualElement).BorderBoxStyle = BorderBoxStyle.SingleBorder

                    Dim emControl As New EmailUserControl
                    ' Each viewer control gets a name built from the file number and document
                    ' name, so its name differs for each tab.
                    emControl.Name = _fileNo & "_" & aDocument.Name & "_EmailControl"
                    emControl.Dock = DockStyle.Fill
                    emControl.DataPath = _dataPaths
                    emControl.FileNo = _fileNo
                    emControl.ClientNo = _clientNo
                    ' The viewer is given the document's FullName, whereas the Email handlers
                    ' build their own path from the archive settings and tab caption.
                    emControl.EmailFile = aDocument.FullName
                    emControl.DocsInCloud = _docsInCloud
                    emControl.SendToBack()
                    emControl.Visible = True
                    aPage.Controls.Add(emControl)

                    aPage.IsContentVisible = True
                    ' Selecting the new page brings it forward, and Refresh repaints the page view
                    ' at once.
                    uxViewerPageView.SelectedPage = aPage
                    uxViewerPageView.Refresh()


                    '''''''''''''''''''''''''' Construct Download Document Ribbon
                    ''''''''''''''''''''''''''' Create a RadCommandBar control


                    Dim docCommandBar As New RadCommandBar

                    ' The command bar starts at a fixed 330 by 30 size, but docking to the top
                    ' stretches it across the page width.
                    docCommandBar.Dock = System.Windows.Forms.DockStyle.Top
                    docCommandBar.Location = New System.Drawing.Point(0, 0)
                    docCommandBar.Name = "uxDocCommandBar"
                    docCommandBar.Size = New System.Drawing.Size(330, 30)
                    docCommandBar.TabIndex = 0

                    '''''''''''''''''''''''''' Create a CommandBarRowElement
                    ''''''''''''''''''''''''''' This is the top level
                    ''''''''''''''''''''''''''' element in the command
                    ''''''''''''''''''''''''''' bar control’s visual
                    ''''''''''''''''''''''''''' element tree.
                    Dim child As New Telerik.WinControls.UI.CommandBarRowElement()
                    child.AutoSize = True
                    child.StretchHorizontally = True
                    child.ImageAlignment = ContentAlignment.MiddleCenter
                    child.Bounds = New Rectangle(0, 0, 330, 30)
                    ' FitToParentPadding together with StretchHorizontally lets the row fill the
                    ' bar instead of keeping its initial 330 pixel bounds.
                    child.FitToSizeMode = RadFitToSizeMode.FitToParentPadding
                    child.MinSize = New Size(25, 25)
                    '''''''''''''''''''''''''' Create a CommandBarStripElement
                    '''''''''''''''''''''''''' This is the second level
                    '''''''''''''''''''''''''' element in the command bar
                    '''''''''''''''''''''''''' control’s visual element
                    '''''''''''''''''''''''''' tree.
                    Dim commandBarStripElement1 As New Telerik.WinControls.UI.CommandBarStripElement()
                    commandBarStripElement1.DisplayName = "CommandBarStripElement1"
                    ' Hiding the grip and the overflow button leaves a bar that cannot be dragged
                    ' and has no overflow menu.
                    commandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandBarStripElement1.Name = "CommandBarStripElement1"
                    commandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandBarStripElement1.ShowHorizontalLine = True
                    commandBarStripElement1.StretchHorizontally = True
                    commandBarStripElement1.ImageAlignment = ContentAlignment.MiddleCenter
                    commandBarStripElement1.Visibility = Telerik.WinControls.ElementVisibility.Visible

                    '''''''''''''''''''''''''' Create a CommandBarButton
                    ''''''''''''''''''''''''''' This is the third level
                    ''''''''''''''''''''''''''' element in the command
                    ''''''''''''''''''''''''''' bar control’s visual
                    ''''''''''''''''''''''''''' element tree.
                    Dim docPrintButton As New Telerik.WinControls.UI.CommandBarDropDownButton()
                    docPrintButton.DisplayName = "Print"
                    docPrintButton.Image = My.Resources.print_button
                    docPrintButton.ImageAlignment = ContentAlignment.BottomRight
                    docPrintButton.Name = "uxDocPrint"
                    docPrintButton.Text = "Print"

                    ' The variable rmiPrint is reused for every menu item, including the Email
                    ' ones, but each New makes a separate item, so each handler is attached to its
                    ' own item.
                    Dim rmiPrint As New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    ' The first print entry carries the tab caption, so its text names the
                    ' document shown in this tab.
                    rmiPrint.Text = "Print " & aPage.Text
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    ' These handlers belong to the whole control, not to this tab, so they act on
                    ' whatever state they read when clicked.
                    AddHandler rmiPrint.Click, AddressOf Me.uxPrintCurrentDocument_Click
                    docPrintButton.DropDownMenu.Items.Add(rmiPrint)

                    rmiPrint = New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    rmiPrint.Text = "Print Current Page"
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    AddHandler rmiPrint.Click, AddressOf Me.uxPrintCurrentPage_Click
                    docPrintButton.DropDownMenu.Items.Add(rmiPrint)

                    docPrintButton.DropDownMenu.Items.Add(New RadMenuSeparatorItem)

                    rmiPrint = New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    rmiPrint.Text = "Print All Open Documents"
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    AddHandler rmiPrint.Click, AddressOf Me.uxPrintAllDocuments_Click
                    docPrintButton.DropDownMenu.Items.Add(rmiPrint)


                    '''''''''''''''' Email ribbon
                    Dim docEmailButton As New Telerik.WinControls.UI.CommandBarDropDownButton()
                    docEmailButton.DisplayName = "Email"
                    docEmailButton.Image = My.Resources.emailicon
                    docEmailButton.ImageAlignment = ContentAlignment.MiddleCenter
                    docEmailButton.Name = "uxDocEmail"
                    docEmailButton.Text = "Email"

                    rmiPrint = New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    rmiPrint.Text = "Forward"
                    rmiPrint.Image = My.Resources.Forward
                    rmiPrint.ImageAlignment = ContentAlignment.MiddleCenter
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    ' AddHandler accepts this parameterless method through relaxed delegate
                    ' conversion, so the handler receives no sender and must find the document
                    ' from the selected tab.
                    AddHandler rmiPrint.Click, AddressOf Me.uxEmailForward_Click
                    docEmailButton.DropDownMenu.Items.Add(rmiPrint)

                    rmiPrint = New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    rmiPrint.Text = "Reply"
                    rmiPrint.Image = My.Resources.Reply
                    rmiPrint.ImageAlignment = ContentAlignment.MiddleCenter
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    AddHandler rmiPrint.Click, AddressOf Me.uxEmailReply_Click
                    docEmailButton.DropDownMenu.Items.Add(rmiPrint)

                    docEmailButton.DropDownMenu.Items.Add(New RadMenuSeparatorItem)

                    rmiPrint = New RadMenuItem
                    rmiPrint.Font = uxViewerPageView.Font
                    rmiPrint.Text = "Resend"
                    rmiPrint.Image = My.Resources.Resend
                    rmiPrint.ImageAlignment = ContentAlignment.MiddleCenter
                    rmiPrint.AutoSize = True
                    rmiPrint.AutoSizeMode = RadAutoSizeMode.WrapAroundChildren
                    AddHandler rmiPrint.Click, AddressOf Me.uxEmailResend_Click
                    docEmailButton.DropDownMenu.Items.Add(rmiPrint)


                    '''''''''''''''''''''''''' Add the items to the strip
                    '''''''''''''''''''''''''' element in the command bar
                    '''''''''''''''''''''''''' control’s visual element
                    '''''''''''''''''''''''''' tree.
                    commandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {
                  New Telerik.WinControls.UI.CommandBarSeparator(),
                  docPrintButton,
                  New Telerik.WinControls.UI.CommandBarSeparator(),
                  docEmailButton})

                    ''''''''''''''''''''''''''' Add the strip element to 
                    ''''''''''''''''''''''''''' the row-level element in 
                    ''''''''''''''''''''''''''' the command bar control’s 
                    ''''''''''''''''''''''''''' visual element tree
                    child.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {
                    commandBarStripElement1})

                    ''''''''''''''''''''''''' Add the row element to the 
                    ''''''''''''''''''''''''' command bar control’s 
                    ''''''''''''''''''''''''' visual element tree
                    docCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {child})
                    '''''''''''''''''''''''''' Add the command bar to the 
                    '''''''''''''''''''''''''' page’s controls
                    docCommandBar.SendToBack()
                    ' The command bar is added after the Fill-docked viewer, so it sits later in
                    ' Controls; WinForms docks later entries first, which gives the bar the top
                    ' strip and leaves the remaining area to the viewer.
                    aPage.Controls.Add(docCommandBar)

                End If
            End If
        Next
        '' put grid away
        Me.uxEmailsGrid.TableElement.Update(GridUINotifyAction.SelectionChanged, New GridViewRowInfo() {})
    End Sub


#Region "Email Control Functions"
    ''' <summary>
    ''' Forwards the email in the selected tab by passing its path to ShowEmailForms with mode 3, no
    ''' name list and empty trailing strings.
    ''' </summary>
    Private Sub uxEmailForward_Click()
        Dim tfPath As String = String.Empty
        Dim fileDirectory As String = HelperFunctions.ValidFileName(_fileNo)


        ' The path mirrors where OpenSelectedEmails put the file, e.g. with archive "D:\Arch\",
        ' folder "M1" and tab "Note.msg": cloud gives "D:\Arch\M1\Downloads\Note.msg", otherwise
        ' "D:\Arch\M1\Note.msg".
        If _docsInCloud = True Then
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\Downloads\" & uxViewerPageView.SelectedPage.Text
        Else
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\" & uxViewerPageView.SelectedPage.Text
        End If

        Dim ccDocs As New ccData
        Dim dNames() As String = Nothing
        ' The company comes from MainForm.personalOptions.MRUCompany, state shared across the
        ' application rather than held by this control.
        ccDocs.ShowEmailForms(dNames, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, tfPath, 3, False, "", "", "")

    End Sub

    ''' <summary>
    ''' Builds the same path as Forward, then calls ShowEmailForms with mode 2 for a reply.
    ''' </summary>
    Private Sub uxEmailReply_Click()
        Dim tfPath As String = String.Empty
        Dim fileDirectory As String = HelperFunctions.ValidFileName(_fileNo)


        ' Cloud documents are read from the Downloads copy fetched when the tab was opened; other
        ' documents are read from the matter folder.
        If _docsInCloud = True Then
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\Downloads\" & uxViewerPageView.SelectedPage.Text
        Else
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\" & uxViewerPageView.SelectedPage.Text
        End If

        Dim ccDocs As New ccData
        Dim dNames() As String = Nothing
        ccDocs.ShowEmailForms(dNames, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, tfPath, 2, False, "", "", "")

    End Sub

    ''' <summary>
    ''' Builds the same path as Forward and Reply, then calls ShowEmailForms with mode 1 for a
    ''' resend.
    ''' </summary>
    Private Sub uxEmailResend_Click()
        Dim tfPath As String = String.Empty
        Dim fileDirectory As String = HelperFunctions.ValidFileName(_fileNo)


        ' The selected tab's caption is used as the file name, so renaming a tab would point this
        ' at a different file.
        If _docsInCloud = True Then
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\Downloads\" & uxViewerPageView.SelectedPage.Text
        Else
            tfPath = _dataPaths.ArchivedDocumentsPath & fileDirectory & "\" & uxViewerPageView.SelectedPage.Text
        End If

        Dim ccDocs As New ccData
        Dim dNames() As String = Nothing
        ccDocs.ShowEmailForms(dNames, _clientNo, _fileNo, _dataPaths.DatabasesPath, MainForm.personalOptions.MRUCompany, _docsInCloud, tfPath, 1, False, "", "", "")

    End Sub
#End Region

End Class
