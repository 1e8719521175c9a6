' Builds one documents panel for a file. The constructor stores the file and client identifiers,
' branch and data paths, then sets up the grids, the "Include Emails" strip check box, both
' right-click menus and the saved column and splitter sizes from MainForm.viewerOptions. Documents
' load at once only when loadData is set. Emails load lazily: the first time the check box goes on
' while _myEmails is empty, the toggle handler calls LoadEmails and expands the second grid's
' panel. _contextDocs_DropDownOpening then enables Rename only for a single selected document.
Imports System.Data.SqlClient
Imports welteTix
Imports System.Drawing.Printing
Imports System.Configuration
Imports System.IO
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    Private _fileNo As String = String.Empty
    Private _docsInCloud As Boolean = False
    Private _clientId As Integer = 0
    Private _ccMasterId As Long = 0
    Private _clientNo As String = String.Empty
    Private _loadData As Boolean = False
    Private _rotateAngle As Integer = 0

    Private _currentPrinter As New PrinterSettings
    Private _printingMultiplePages As Boolean = False

    Private _isDoubleClick As Boolean = False ' prevent duplicate page load. when a to tree item is selected, the "selectedNodechanged" then "amd dobuleclick" events fire.

    ''' <summary>
    ''' Document and email lists are kept apart so each grid can bind its own list. An empty
    ''' _myEmails doubles as the "emails not loaded yet" marker in
    ''' uxEmailsCheckBox_ToggleStateChanged.
    ''' </summary>
    Private _myDocs As New BindingList(Of Documents)
    Private _myEmails As New BindingList(Of Documents)

    Private _contextDocs As New RadContextMenu
    Private _contextEmails As New RadContextMenu

    Private uxEmailSameFormat As New RadMenuItem
    Private uxEmailsCheckBox As New RadCheckBoxElement

    Private WithEvents _downloadDocsThread As System.ComponentModel.BackgroundWorker

    Public Sub New(ByVal fileNo As String,
                   ByVal docsInCloud As Boolean,
                   ByVal clientNo As String,
                   ByVal clientId As Integer,
                   ByVal ccMasterId As Long,
                   ByVal dataPaths As DataPaths,
                   ByVal loadData As Boolean,
                   ByVal currentBranch As dalreZa.Branches.Branch)

        ' This call is required by the windows form designer.

        InitializeComponent()


        ' Any exception in this block is shown in a message box and skips the rest of the setup.
        ' The control is still created, and the overflow menu trimming after End Try still runs.
        Try

            ' this is used often to this saves a lot of execcution time.
            videoFilesExtn = {".MP4", ".MPEG", ".WMV"}.ToList()

            _fileNo = fileNo
            _docsInCloud = docsInCloud
            _clientId = clientId
            _ccMasterId = ccMasterId
            _dataPaths = dataPaths
            _clientNo = clientNo
            _loadData = loadData
            _currentBranch = currentBranch

            ' Panel 1 holds the emails grid. It starts collapsed and only opens when the "Include
            ' Emails" check box is turned on.
            uxDocListsSplitter.SplitPanels(1).Collapsed = True
            uxDownloadDocs.Enabled = True

            Dim eHost As New CommandBarHostItem

            uxEmailsCheckBox.Text = "Include Emails"
            uxEmailsCheckBox.Checked = False
            ' The handler is attached before MainForm.DefaultEmailsOn is checked below. Switching
            ' the box on there therefore runs the same load-and-expand path as a user click.
            AddHandler uxEmailsCheckBox.ToggleStateChanged, AddressOf uxEmailsCheckBox_ToggleStateChanged
            eHost.HostedItem = uxEmailsCheckBox
            eHost.VisibleInStrip = True
            ' Index 12 puts the hosted check box in a fixed slot among the strip's existing items.
            ' The strip must already hold at least 12 items, or Insert throws into the Catch.
            CommandBarStripElement1.Items.Insert(12, eHost)

            ' first docname sort filter setting
            uxDocsGrid.SortDescriptors.Add("DocName", ComponentModel.ListSortDirection.Ascending)
            uxDocsGrid.EnableSorting = True

            ' Both grids sort ascending on the same "DocName" column, so documents and emails list
            ' in the same order.
            uxEmailsGrid.SortDescriptors.Add("DocName", ComponentModel.ListSortDirection.Ascending)
            uxEmailsGrid.EnableSorting = True

            Dim extn As String = ".pdf"
            ' The PDF icon is cached once in the shared MainForm image list under the key ".pdf".
            ' Later panels reuse it, and the ContainsKey check keeps the key from being added
            ' twice.
            If Not MainForm.ImageList1.Images.ContainsKey(extn) Then
                MainForm.ImageList1.Images.Add(extn, welteTix.IconClass.GetSmallIconFromExtension(extn).ToBitmap())
            End If

            uxCombineDocuments.Image = MainForm.ImageList1.Images(extn)
            uxCombineDocuments.ImageAlignment = ContentAlignment.MiddleCenter

            ' i want the docs panel to load with all of the data for all of the file initially.
            If _loadData Then

                ' Runs after the fields above are set, since loading depends on _fileNo,
                ' _docsInCloud and the other stored values.
                LoadDocuments()

            End If

            ' This empties the system clipboard itself, not just this application's copy, each
            ' time a panel is built.
            System.Windows.Forms.Clipboard.Clear()

            Dim context1 As RadMenuItem
            context1 = New RadMenuItem
            context1.Text = "Open"
            context1.Name = "uxOpenDocument"

            AddHandler context1.Click, AddressOf uxOpenDocument_Click

            ' Item order here fixes the indexes other code uses. 0 Open, 1 separator, 2 Email
            ' Selected, 3 Email in Same Format, 4 separator, 5 Rename, 6 separator, 7 Delete, 8
            ' separator, 9 Print. Adding or moving an item shifts index 5, which
            ' _contextDocs_DropDownOpening toggles.
            _contextDocs.Items.Add(context1)

            _contextDocs.Items.Add(New RadMenuSeparatorItem)

            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Email Selected Documents"
            context1.Name = "uxEmailAll"
            AddHandler context1.Click, AddressOf uxEmailSelectedDocuments_Click
            _contextDocs.Items.Add(context1)

            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Email in Same Format"
            context1.Name = "uxEmailAll"
            AddHandler context1.Click, AddressOf uxEmailSameFormat_Click
            _contextDocs.Items.Add(context1)

            _contextDocs.Items.Add(New RadMenuSeparatorItem)

            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Rename"
            context1.Name = "uxRenameDocument"
            AddHandler context1.Click, AddressOf uxRenameDocument_Click
            _contextDocs.Items.Add(context1)

            _contextDocs.Items.Add(New RadMenuSeparatorItem)

            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Delete"
            context1.Name = "uxDeleteDocument"
            AddHandler context1.Click, AddressOf uxDeleteDocument_Click
            _contextDocs.Items.Add(context1)

            _contextDocs.Items.Add(New RadMenuSeparatorItem)

            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Print"
            context1.Name = "uxPrintDocument"
            AddHandler context1.Click, AddressOf uxPrintDocument_Click
            _contextDocs.Items.Add(context1)

            AddHandler _contextDocs.DropDownOpening, AddressOf _contextDocs_DropDownOpening


            context1 = Nothing

            context1 = New RadMenuItem
            context1.Text = "Open"
            context1.Name = "uxOpenEmail"

            AddHandler context1.Click, Sub(sender, e)
                                           Me.OpenSelectedEmails()
                                       End Sub
            _contextEmails.Items.Add(context1)

            ' Only panels whose documents are in the cloud get the "Add Notes" email item. Local
            ' panels show just "Open".
            If _docsInCloud Then

                _contextEmails.Items.Add(New RadMenuSeparatorItem)

                context1 = Nothing

                context1 = New RadMenuItem
                context1.Text = "Add Notes"
                context1.Name = "uxAddNotesEmail"

                AddHandler context1.Click, Sub(sender, e)
                                               Me.AddNotesEmail()
                                           End Sub

                _contextEmails.Items.Add(context1)

            End If

            ' set the default open to true if chekced to open by default
            If MainForm.DefaultEmailsOn Then

                uxEmailsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                OpenSelectedEmails()

            End If

            ' A SplitWidth of -1 means no saved width, so the designer's size is kept. Any other
            ' value fixes the left panel at that absolute width in pixels; for example, 350 gives
            ' New Size(350, 0).
            If MainForm.viewerOptions.SplitWidth <> -1 Then

                Me.uxMainSplitter.SplitPanels("SplitPanel1").SizeInfo.SizeMode = Docking.SplitPanelSizeMode.Absolute
                Me.uxMainSplitter.SplitPanels("SplitPanel1").SizeInfo.AbsoluteSize = New Size(MainForm.viewerOptions.SplitWidth, 0)

            End If

            ' A zero or negative saved width leaves the designer width. The single DateColWidth
            ' value sizes both the created and modified date columns.
            If MainForm.viewerOptions.DocColWidth > 0 Then
                Me.uxDocsGrid.Columns("DocName").Width = MainForm.viewerOptions.DocColWidth
            End If

            If MainForm.viewerOptions.DateColWidth > 0 Then
                Me.uxDocsGrid.Columns("CreateDate").Width = MainForm.viewerOptions.DateColWidth
                Me.uxDocsGrid.Columns("ModifiedDate").Width = MainForm.viewerOptions.DateColWidth
            End If

            If MainForm.viewerOptions.SizeColWidth > 0 Then
                Me.uxDocsGrid.Columns("FileSize").Width = MainForm.viewerOptions.SizeColWidth
            End If
            If MainForm.viewerOptions.CreatedByColWidth > 0 Then
                Me.uxDocsGrid.Columns("CreatedBy").Width = MainForm.viewerOptions.CreatedByColWidth
            End If

            ' this make swhen a view is closed it goes to the view just to the left.
            Dim eViewElement = TryCast(Me.uxViewerPageView.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement)

            ' Shrink combined with FillHeight lets the strip squeeze tabs to fit instead of
            ' scrolling. Reflow re-wraps tabs when several rows are shown.
            eViewElement.ItemFitMode = StripViewItemFitMode.Shrink Or StripViewItemFitMode.FillHeight
            eViewElement.MultiLineItemFitMode = MultiLineItemFitMode.Reflow

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' remove the stuff i don't use from the overflow dropdown
        CommandBarStripElement1.OverflowButton.DropDownMenu.Items(4).Visibility = ElementVisibility.Collapsed
        CommandBarStripElement1.OverflowButton.DropDownMenu.Items(3).Visibility = ElementVisibility.Collapsed
        CommandBarStripElement1.OverflowButton.DropDownMenu.Items(2).Visibility = ElementVisibility.Collapsed
        CommandBarStripElement1.OverflowButton.DropDownMenu.Items(1).Visibility = ElementVisibility.Collapsed

    End Sub

    Private Sub _contextDocs_DropDownOpening(sender As Object, e As EventArgs)

        ' Rename (index 5) only makes sense for one document. With 0 rows or 2 or more selected it
        ' is disabled, while the other items stay as they are.
        If uxDocsGrid.SelectedRows.Count = 1 Then
            _contextDocs.Items(5).Enabled = True
        Else
            _contextDocs.Items(5).Enabled = False
        End If

    End Sub

    Private Sub uxEmailsCheckBox_ToggleStateChanged(sender As Object, e As Telerik.WinControls.UI.StateChangedEventArgs)

        ' Turning the box on only calls LoadEmails while _myEmails is empty. After emails are
        ' loaded, toggling off and on just collapses and expands the panel. A file with no emails
        ' reloads on every toggle because the list stays at Count 0.
        If e.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

            If _myEmails.Count = 0 Then
                LoadEmails()
            End If

            uxDocListsSplitter.SplitPanels(1).Collapsed = False
        Else

            ' Turning the box off only hides the panel. The loaded emails stay in _myEmails for
            ' the next time it is switched on.
            uxDocListsSplitter.SplitPanels(1).Collapsed = True

        End If

    End Sub

End Class
