' Sets up a file detail form. The constructor looks up the numeric client and master identifiers
' through a service client, loads link credentials, the current branch and the file's master
' record, and then styles the page view tabs and command bars. It also builds right-click menus
' for the documents and emails grids before filling the file information page. Fields hold
' read-only identity values set once here, binding lists for documents, emails and searches, and
' the two context menus. If credentials can't be loaded, the constructor shows a message and
' returns early, so none of the later setup runs.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.ccLink.TitleSearch
Imports System.ServiceModel
Imports System.Linq
Imports IxmeFen
Imports CefSharp.WinForms
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports welteTix.SideTab
Imports welteTix.ccLink.TileHelper
Imports dalreZa
Imports welteTix.Models
Imports welteTix.Classes
Imports welteTix.Base_Form
Imports welteTix.ccLink.FileExtension

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

    Public property ReturnValue As String=String.Empty

    ''' <summary>
    ''' ReadOnly fields like this one can only be assigned in the constructor, which sets each of
    ''' them exactly once from its arguments.
    ''' </summary>
    Private ReadOnly _clientNo As String=String.Empty
    Private _clientId As Integer = 0
    Private _ccMasterId As Long = 0
    Private ReadOnly _fileNo As String=String.Empty
    Private ReadOnly _fileNoValid As String=String.Empty
    Private ReadOnly _dataPath As String=String.Empty
    Private ReadOnly _docsInCloud As Boolean = False

    Private _docs As New BindingList(Of Documents)
    Private _emails As New BindingList(Of Documents)
    Private _titleSearches As New BindingList(Of tblTitleSearch)()
    Private _lienSearches As New BindingList(Of tblLienSearch)()
    Private _surveys As New BindingList(Of tblSurvey)()
    Private _contextDocs As New RadContextMenu()
    Private _contextEmails As New RadContextMenu()
    Private uxEmailsCheckBox As New RadCheckBoxElement

    Private _viewerOptions As dalreZa.ViewerOptions = dalreZa.ViewerOptions.GetSettings
    Private _isDoubleClick As Boolean = False

    ''' <summary>
    ''' WithEvents lets methods handle this search row's events through Handles clauses once it is
    ''' assigned.
    ''' </summary>
    Private WithEvents _rowSearch As GridViewSearchRowInfo = Nothing

    Private ccDataSync As New ccData
    Private _uwName As String = String.Empty

    Public Sub New(dbEngine As DbRoutines, clientNo As String, fileNo As String, dataPath As String, docsInCloud As Boolean, MRUBranch As String)
        InitializeComponent()
        _dbEngine = dbEngine
        _clientNo = clientNo
        _fileNo = fileNo
        ' Derived from _fileNo, so it must come after that assignment.
        _fileNoValid = HelperFunctions.ValidFileName(_fileNo)
        _dataPath = dataPath
        _docsInCloud = docsInCloud
        ' The second lookup needs the client id returned by the first, so the order matters. The
        ' Using block disposes the service client once both calls finish.
        Using ccDao As TelteNexClient = New TelteNexClient()
            _clientId = ccDao.GetClientIDByClientNo(_clientNo)
            _ccMasterId = ccDao.GetCCMasterIdByClientIdAndFileNo(_clientId, _fileNo)
        End Using

        creds = Classes.Credentials.GetLinkCredentials(_dataPath)
        If creds Is Nothing Then
            MessageBox.Show("Could not load Credentials.")
            Exit Sub
        End If

        _currentBranch = dalreZa.Branches.GetCurrentByName(MRUBranch)

        ' The second split panel starts collapsed, leaving only the first panel of the documents
        ' area visible.
        uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True

        Dim boldFont As New Font(uxFileInformationPageViewPage.Font, FontStyle.Bold)
        uxFileInformationPageViewPage.Item.Font = boldFont
        uxFileInformationPageViewPage.Tag = True

        uxTrackCritPageViewPage.Item.MinSize = New Size(175, 0)
        uxTrackCritPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter
        uxDocumentsPageViewPage.Item.MinSize = New Size(175, 0)
        uxDocumentsPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter
        uxGatewayPageViewPage.Item.MinSize = New Size(175, 0)
        uxGatewayPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter

        ' Indexes ViewElement.Items by page position, so it relies on there being at least one tab
        ' item for each page.
        For i = 0 To uxMainFilePageView.Pages.Count - 1
            uxMainFilePageView.ViewElement.Items(i).DrawBorder = True
            uxMainFilePageView.ViewElement.Items(i).BorderColor = Color.FromArgb(110, 153, 210)
            uxMainFilePageView.ViewElement.Items(i).BorderBoxStyle = BorderBoxStyle.SingleBorder
        Next

        ' The master record for this file number is loaded only once the credentials check has
        ' passed.
        myFile = (New CcMasterDAL(_dataPath, _dbEngine)).GetRecord(_fileNo)

        Dim ctxDoc As New RadMenuItem
        With ctxDoc
            .Text = "Open"
            .Name = "uxOpenDocument"
        End With
        AddHandler ctxDoc.Click, Sub()
                                     Me.OpenSelectedDocuments()
                                 End Sub
        _contextDocs.Items.Add(ctxDoc)

        ' The variable is reused for a new item. The earlier Click handler calls
        ' OpenSelectedDocuments directly and does not capture the variable, so the reassignment
        ' leaves it unchanged.
        ctxDoc = Nothing
        ctxDoc = New RadMenuItem
        With ctxDoc
            .Text = "Open"
            .Name = "uxOpenEmail"
        End With
        AddHandler ctxDoc.Click, Sub()
                                     Me.OpenSelectedEmails()
                                 End Sub
        _contextEmails.Items.Add(ctxDoc)
        ' In cloud mode the emails menu gets a separator and an Add Notes item. Otherwise the
        ' grid's Notes column is hidden, so notes are neither shown nor editable.
        If _docsInCloud Then

            _contextEmails.Items.Add(New RadMenuSeparatorItem)
            ctxDoc = Nothing
            ctxDoc = New RadMenuItem
            With ctxDoc
                .Text = "Add Notes"
                .Name = "uxAddNotesEmail"
            End With
            AddHandler ctxDoc.Click, Sub()
                                         Me.AddNotesEmail()
                                     End Sub
            _contextEmails.Items.Add(ctxDoc)

        Else

            uxEmailsGrid.Columns("Notes").IsVisible = False

        End If

        Dim ctxEmailsPageCommandItems As New CommandBarHostItem
        uxEmailsCheckBox.Text = "Include Emails"
        uxEmailsCheckBox.Checked = False
        ' The cast reaches ToggleStateChanged, which is declared on the toggle button element that
        ' the check box element derives from.
        AddHandler DirectCast(uxEmailsCheckBox, RadToggleButtonElement).ToggleStateChanged, AddressOf uxEmailsCheckBox_ToggleStateChanged
        ctxEmailsPageCommandItems.HostedItem = uxEmailsCheckBox
        ctxEmailsPageCommandItems.VisibleInStrip = True
        ' Inserting at position 15 places the check box among the existing strip items, and it
        ' requires the strip to already hold at least 15 items.
        CommandBarStripElement1.Items.Insert(15, ctxEmailsPageCommandItems)
        uxNotesPage.Item.Visibility = ElementVisibility.Visible

        uxFileTrackingGridView.GridViewElement.Font = New Font(New FontFamily("Segoe UI"), 10)

        CommandBarStripElement3.OverflowButton.AddRemoveButtonsMenuItem.Visibility = ElementVisibility.Collapsed
        CommandBarStripElement3.OverflowButton.CustomizeButtonMenuItem.Visibility = ElementVisibility.Collapsed

        ' The menu items above are collapsed, so hiding every separator here keeps the overflow
        ' drop-down from showing orphaned divider lines.
        For Each item In CommandBarStripElement3.OverflowButton.DropDownMenu.Items
            If TypeOf (item) Is RadMenuSeparatorItem Then
                item.Visibility = ElementVisibility.Collapsed
            End If
        Next

        ' Runs last because it depends on myFile and the page setup completed above.
        LoadFileInformationPage()

    End Sub


End Class
