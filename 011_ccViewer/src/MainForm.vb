' Main window of a document viewer that opens case file numbers as tabs, each tab hosting a
' DocsPanelControl for one file. Load reads personal settings, branches, company settings and
' viewer settings. It then builds DataPaths, reads the company license file to get the client
' number, and queries client feature flags with that number, so these steps must run in this
' order. Typed, picked or searched file numbers are checked against master records in
' SelectFileNumber before AddNewFile creates or reselects a tab. Closing or removing tabs deletes
' each file's Downloads folder, and closing saves window placement to the viewer settings.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports welteTix.ccLink
Imports File = System.IO.File
Imports SKCLNET


Public Class MainForm
    ''' <summary>
    ''' Settings objects filled in MainForm_Load; the handlers below read them without null checks,
    ''' so they rely on Load having finished past its early Close exits.
    ''' </summary>
    Public companyOptions As dalreZa.CompanyOptions = Nothing
    Public personalOptions As dalreZa.TelteNex = Nothing
    Public viewerOptions As dalreZa.ViewerOptions = Nothing
    Public branches As dalreZa.Branches = Nothing
    ''' <summary>
    ''' Branch whose name matches personalOptions.MRUCompany ignoring case, or the first branch when
    ''' none matches.
    ''' </summary>
    Public branchCurrent As dalreZa.Branches.Branch = Nothing
    Public dataPaths As DataPaths = Nothing
    ''' <summary>
    ''' Read from client feature position 1 and passed to every DocsPanelControl created in
    ''' AddNewFile.
    ''' </summary>
    Public DocSync As Boolean = False
    Public DefaultEmailsOn As Boolean = False
    ''' <summary>
    ''' Becomes True only when the data sync feature is on and ValidateUser accepts the client
    ''' number.
    ''' </summary>
    Public Authenticated As Boolean = False

    Dim _clientName As String = String.Empty
    ''' <summary>
    ''' Taken from the license file serial text in GetLicenseInfo; it must be set before the client
    ''' feature query and before any tab is added.
    ''' </summary>
    Dim _clientNo As String = String.Empty
    ''' <summary>
    ''' Nothing assigned to an Integer is 0, so this starts at 0, and AddNewFile treats 0 as not yet
    ''' resolved.
    ''' </summary>
    Dim _clientId As Integer = Nothing

    ''' <summary>
    ''' Built in code during Load rather than in the designer, then hosted in the main command
    ''' strip.
    ''' </summary>
    Dim uxOpenInAdobe As Telerik.WinControls.UI.RadCheckBoxElement = Nothing
    Private dataSync As Boolean = False

    Public Sub New()
        InitializeComponent()
        Spire.Pdf.License.LicenseProvider.SetLicenseKey("SPIRE_PDF_LICENSE_KEY")
    End Sub

    ''' <summary>
    ''' msg records the current step, so the catch block can report which stage failed.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim msg As String = String.Empty
        Dim tPath As String = String.Empty

        Try
            ' The about box acts as a splash during loading and is closed in MainForm_Shown.
            RadAboutBox1.Show()

            uxFileNumbers.Text = String.Empty
            ' Typed file numbers appear upper case, matching the Trim.ToUpper done in the KeyPress
            ' and SelectedIndexChanged handlers.
            uxFileNumbers.DropDownListElement.EditableElement.TextBox.TextBoxItem.CharacterCasing = Windows.Forms.CharacterCasing.Upper

            msg = "GetPersonalSettings"
            personalOptions = dalreZa.TelteNex.GetSettings()

            msg = "GetBranches"
            branches = dalreZa.Branches.GetSettings()
            ' Exit Sub after Close keeps the rest of the handler from running against an empty
            ' branch list.
            If branches Is Nothing OrElse branches.Branches Is Nothing OrElse branches.Branches.Count = 0 Then
                MessageBox.Show("Could not find any branches setup. Quitting...")
                Me.Close()
                Exit Sub
            End If

            msg = "GetCurrentBranches"
            For Each branch As dalreZa.Branches.Branch In branches.Branches.ToList
                ' Case-insensitive match, so an MRU value of "main" selects a branch named "MAIN".
                If String.Compare(personalOptions.MRUCompany, branch.name, True) = 0 Then
                    branchCurrent = branch
                    Me.Refresh()
                    Exit For
                End If
            Next
            If branchCurrent Is Nothing Then
                branchCurrent = branches.Branches(0)
            End If

            msg = "GetCompanySettings"
            companyOptions = dalreZa.CompanyOptions.GetSettings(branchCurrent.Path)

            msg = "GetViewerSettings"
            viewerOptions = dalreZa.ViewerOptions.GetSettings()

            msg = "SetDataPaths"
            dataPaths = New DataPaths(branchCurrent.Path)

            uxImportPath.Text = viewerOptions.ImportPath
            uxUserName.Text = branchCurrent.BrariZaUser
            uxLocalCompanyName.Text = branchCurrent.name & " (" & branchCurrent.Path & ")"

            msg = "Printer"
            Dim ps As New System.Drawing.Printing.PrinterSettings
            uxPrinterName.Text = "Current Printer: " & ps.PrinterName

            msg = "CompanyInfo"
            ' Sets _clientNo, which the feature query below depends on; a missing or unopenable
            ' license file closes the form.
            If GetLicenseInfo(dataPaths.CompanyFolderPath) = False Then
                Me.Close()
                Exit Sub
            End If

            dataSync = False
            DocSync = False
            Authenticated = False

            msg = "GetClientFeatures"
            Dim cc As New welteTix.ccData
            If cc IsNot Nothing Then
                ' Flags come back as strings read by position. CType accepts "True"/"False" or
                ' numeric text; any other value, or an array too short for position 28, throws
                ' into the catch with msg "GetClientFeatures".
                Dim clientFeatures() As String = cc.GetClientFeatures(_clientNo)
                dataSync = CType(clientFeatures(0), Boolean)
                DocSync = CType(clientFeatures(1), Boolean)
                DefaultEmailsOn = CType(clientFeatures(28), Boolean)

                If dataSync = True Then Authenticated = welteTix.Classes.Credentials.ValidateUser(_clientNo, dataPaths.DatabasesPath)
            End If

            uxAuthenticated.Text = Authenticated.ToString
            uxDocsInCloud.Text = DocSync.ToString

            msg = "Add Adobe Checkbox"
            Dim hostItem As New Telerik.WinControls.UI.CommandBarHostItem
            uxOpenInAdobe = New Telerik.WinControls.UI.RadCheckBoxElement
            uxOpenInAdobe.Text = "Open in Adobe"
            uxOpenInAdobe.Checked = False
            AddHandler uxOpenInAdobe.ToggleStateChanged, AddressOf Me.uxOpenInAdobe_ToggleStateChanged
            hostItem.HostedItem = uxOpenInAdobe
            hostItem.VisibleInStrip = True
            ' Inserted at position 6 among the strip items.
            uxMainStripElement.Items.Insert(6, hostItem)

            ' Assigned after the handler is attached, so a change from the unchecked state also
            ' runs uxOpenInAdobe_ToggleStateChanged and sets Me.Tag.
            uxOpenInAdobe.ToggleState = viewerOptions.UseAdobeReader

            msg = "SettingMRUFiles"
            ' The first MRU file gets a selected tab with documents loaded. Files 2 to 4 get tabs
            ' whose documents load on first selection. Files 5 to 10 only go into the drop-down
            ' list.
            If branchCurrent.Files IsNot Nothing Then
                If branchCurrent.Files.LastFile_1 <> String.Empty Then AddNewFile(branchCurrent.Files.LastFile_1, True, True)
                If branchCurrent.Files.LastFile_2 <> String.Empty Then AddNewFile(branchCurrent.Files.LastFile_2, False, False)
                If branchCurrent.Files.LastFile_3 <> String.Empty Then AddNewFile(branchCurrent.Files.LastFile_3, False, False)
                If branchCurrent.Files.LastFile_4 <> String.Empty Then AddNewFile(branchCurrent.Files.LastFile_4, False, False)
                If branchCurrent.Files.LastFile_5 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_5)
                If branchCurrent.Files.LastFile_6 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_6)
                If branchCurrent.Files.LastFile_7 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_7)
                If branchCurrent.Files.LastFile_8 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_8)
                If branchCurrent.Files.LastFile_9 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_9)
                If branchCurrent.Files.LastFile_10 <> String.Empty Then uxFileNumbers.Items.Add(branchCurrent.Files.LastFile_10)
            End If

            uxMainStripElement.StretchHorizontally = True

            ' A saved location counts as set only when both coordinates are nonzero, so any point
            ' on an axis is ignored.
            If viewerOptions.Location.X <> 0 AndAlso viewerOptions.Location.Y <> 0 Then
                Me.Location = viewerOptions.Location
            End If

            ' A saved minimized state is turned into Normal so the window never opens minimized.
            ' Maximized skips the size restore and is applied on the next line.
            Select Case viewerOptions.WindowState
                Case CInt(FormWindowState.Normal)
                    If viewerOptions.Size.Height <> 0 AndAlso viewerOptions.Size.Width <> 0 Then
                        Me.Size = viewerOptions.Size
                    End If
                Case CInt(FormWindowState.Minimized)
                    viewerOptions.WindowState = FormWindowState.Normal
                    If viewerOptions.Size.Height <> 0 AndAlso viewerOptions.Size.Width <> 0 Then
                        Me.Size = viewerOptions.Size
                    End If
            End Select

            Me.WindowState = viewerOptions.WindowState

        Catch ex As Exception
            ' The message joins the outer message, any inner message and the failed step name.
            Dim innerMessage As String = String.Empty
            If ex.InnerException IsNot Nothing Then innerMessage = ex.InnerException.Message
            MessageBox.Show(ex.Message & vbNewLine & innerMessage & vbCrLf & msg)
        End Try
    End Sub

    ''' <summary>
    ''' A tab whose text equals fileNo is only reselected, so a file never gets two tabs. With On
    ''' Error Resume Next a failing statement is skipped; if the client calls fail, masterID stays 0
    ''' and the panel is still created.
    ''' </summary>
    Private Sub AddNewFile(ByVal fileNo As String, ByVal selectPage As Boolean, ByVal loadData As Boolean)
        On Error Resume Next

        For Each pageItem As Telerik.WinControls.UI.RadPageViewPage In uxMainPageView.Pages
            If pageItem.Text = fileNo Then
                uxMainPageView.SelectedPage = pageItem
                Exit Sub
            End If
        Next

        Dim fileNumberMRUExists As Boolean = False
        For Each item As Telerik.WinControls.UI.RadListDataItem In uxFileNumbers.Items
            If item.Text = fileNo Then
                fileNumberMRUExists = True
                Exit For
            End If
        Next

        ' Keeps the drop-down list free of duplicates.
        If fileNumberMRUExists = False Then uxFileNumbers.Items.Add(fileNo)

        Dim aPage As New Telerik.WinControls.UI.RadPageViewPage
        aPage.Name = fileNo & "_Page"
        aPage.Text = fileNo
        aPage.TextAlignment = ContentAlignment.MiddleLeft
        aPage.Font = uxMainPageView.Font
        ' Tag records whether documents are loaded; uxMainPageView_SelectedPageChanging reads it
        ' to load a tab once on first selection.
        aPage.Tag = loadData

        uxMainPageView.Pages.Add(aPage)

        ' Selection happens before the panel is added, so a selected page with Tag False would
        ' have no control for the changing handler. Every call here that selects also passes
        ' loadData True.
        If selectPage = True Then
            uxMainPageView.SelectedPage = aPage
        End If

        Dim masterID As Long = 0
        Using ccClient As New TelteNexClient
            ' The client id is looked up once and cached in _clientId for later tabs.
            If _clientId = Nothing OrElse _clientId = 0 Then _clientId = ccClient.GetClientIDByClientNo(_clientNo)
            masterID = ccClient.GetCCMasterIdByClientIdAndFileNo(_clientId, fileNo)
        End Using

        ' Updates are suspended while the panel is built and attached, then resumed.
        uxMainPageView.SuspendUpdate()

        Dim mainPanel As DocsPanelControl = New DocsPanelControl(fileNo, DocSync, _clientNo, _clientId, masterID, dataPaths, loadData, branchCurrent)
        mainPanel.AutoScaleMode = Windows.Forms.AutoScaleMode.Inherit
        mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        mainPanel.Name = fileNo & "_PanelControl"

        aPage.Controls.Add(mainPanel)
        ' Keeps each tab header at least 120 pixels wide.
        aPage.Item.MinSize = New System.Drawing.Size(120, 0)

        uxMainPageView.ResumeUpdate()

        uxFileNumbers.Text = String.Empty
        ' Clearing the selection raises SelectedIndexChanged, whose handler exits on a null item
        ' instead of reopening the file.
        uxFileNumbers.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' The path must end with a separator, because COMPANY.LF is appended directly: "C:\Co\" gives
    ''' "C:\Co\COMPANY.LF". Returns False only for a missing file or a zero handle; under On Error
    ''' Resume Next, later errors still return True.
    ''' </summary>
    Private Function GetLicenseInfo(ByVal path As String) As Boolean
        On Error Resume Next

        If File.Exists(String.Format("{0}COMPANY.LF", path)) = False Then
            MessageBox.Show(String.Format("License file not found...{0}{1}", vbCrLf, path))
            Return False
        End If

        Dim lFile As New LFile
        With lFile
            .LFOpenFlags = SKLFOPENFLAGS.SK_LFOPENFLAGS_NONE
            .LFType = SKLFTYPES.SK_LFTYPES_MAIN
            .LFPassword = "LICENSE_FILE_PASSWORD"
            .CPAlgorithm = 65536
            .CPTolerance = 20
            .LFName = String.Format("{0}COMPANY.LF", path)
            ' A zero handle after setting the name is treated as a failed open.
            If lFile.LFHandle = 0 Then
                MessageBox.Show(String.Format("Could not open license file.{0}{1}{2}", vbCrLf, vbCrLf, String.Format("{0}COMPANY.LF", path)))
                Return False
            End If
            _clientNo = .SerialText.Trim

            ' With more than one hyphen the last one is removed: "AB-12-34" splits into 3 parts,
            ' count 2, giving "AB-1234"; "AB-12" stays as it is.
            Dim count As Integer = (_clientNo.Split("-").Length - 1)
            If count > 1 Then
                Dim ptr As Integer = _clientNo.LastIndexOf("-")
                _clientNo = _clientNo.Substring(0, ptr) & _clientNo.Substring(ptr + 1)
            End If

            _clientName = .RegCompany

            .LFClose()
        End With

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when the response body is exactly "true"; any exception is shown and
    ''' yields False. The security protocol is set process-wide before the request is sent.
    ''' </summary>
    Private Function AreDocsInCloudForAClient(ByVal clientNo As String) As Boolean
        Dim areDocsInCloudForAClientVal As Boolean = False

        Try
            Dim request As System.Net.WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/areDocsInCloudForAClient?ClientNo=" & clientNo))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or Net.SecurityProtocolType.Tls11 Or Net.SecurityProtocolType.Tls12
            Dim response As WebResponse = request.GetResponse()

            Using reader As New StreamReader(response.GetResponseStream)
                Dim s As String = reader.ReadToEnd
                If s = "true" Then areDocsInCloudForAClientVal = True
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AreDocsInCloudForAClient")
        End Try

        Return areDocsInCloudForAClientVal
    End Function

    ''' <summary>
    ''' Bolds the tab being selected and resets the others, skipping the uxFileNumberPage page and
    ''' unnamed pages. A tab with Tag False is flipped to True before LoadDocuments runs, so its
    ''' documents load only once.
    ''' </summary>
    Private Sub uxMainPageView_SelectedPageChanging(sender As Object, e As Telerik.WinControls.UI.RadPageViewCancelEventArgs) Handles uxMainPageView.SelectedPageChanging
        For Each page As Telerik.WinControls.UI.RadPageViewPage In uxMainPageView.Pages
            If page.Name <> "uxFileNumberPage" AndAlso page.Name <> String.Empty Then
                If page.Name = e.Page.Name Then
                    Dim boldFont As Font = New Font(page.Font, FontStyle.Bold)
                    page.Item.Font = boldFont
                    If page.Tag = False Then
                        page.Tag = True
                        TryCast(page.Controls(0), DocsPanelControl).LoadDocuments()
                    End If
                Else
                    Dim boldFont As Font = New Font(page.Font, FontStyle.Regular)
                    page.Item.Font = boldFont
                End If
            End If
        Next

    End Sub

    Private Sub uxMainPageView_PageRemoving(sender As Object, e As Telerik.WinControls.UI.RadPageViewCancelEventArgs) Handles uxMainPageView.PageRemoving
        ' This page can never be closed.
        If e.Page.Name = "uxFileNumberPage" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub uxImportPath_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxImportPath.PopupOpening
        ' The drop-down popup is cancelled and replaced by a folder dialog; the chosen folder gets
        ' a trailing separator.
        e.Cancel = True

        Dim form As New System.Windows.Forms.FolderBrowserDialog()
        form.Description = "Select Import Path"
        form.SelectedPath = viewerOptions.ImportPath
        form.ShowNewFolderButton = True

        If form.ShowDialog(Me) = DialogResult.OK Then
            viewerOptions.ImportPath = PathAddBackslash(form.SelectedPath)
            uxImportPath.Text = viewerOptions.ImportPath
        End If
    End Sub

    ''' <summary>
    ''' For example, " C:\Import " becomes "C:\Import\". A path containing "/" gets "/" appended,
    ''' and a path already ending in either separator is returned unchanged.
    ''' </summary>
    Private Function PathAddBackslash(ByVal pathName As String) As String
        Dim separator1 As String = System.IO.Path.DirectorySeparatorChar.ToString()
        Dim separator2 As String = System.IO.Path.AltDirectorySeparatorChar.ToString()
        pathName = pathName.Trim()
        If pathName.EndsWith(separator1) OrElse pathName.EndsWith(separator2) Then Return pathName
        If pathName.Contains(separator2) Then Return pathName & separator2
        Return pathName & separator1
    End Function

    Private Sub uxOpenInAdobe_ToggleStateChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.StateChangedEventArgs)
        ' Saves the toggle as an Integer to viewer settings; Me.Tag exposes the current state to
        ' code that holds the form.
        viewerOptions.UseAdobeReader = CInt(uxOpenInAdobe.ToggleState)
        Me.Tag = uxOpenInAdobe.ToggleState
    End Sub

    Private Sub uxFileNumbers_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxFileNumbers.KeyPress
        ' Enter starts the lookup; blank input is ignored.
        If e.KeyChar = Chr(Windows.Forms.Keys.Return) Then
            Dim fileNumber As String = uxFileNumbers.Text.Trim.ToUpper
            If fileNumber <> String.Empty Then
                SelectFileNumber(fileNumber)
            End If
        End If
    End Sub

    Private Sub uxFileNumbers_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFileNumbers.SelectedIndexChanged
        If uxFileNumbers.SelectedItem Is Nothing Then Exit Sub

        Dim fileNumber As String = uxFileNumbers.Text.Trim.ToUpper

        SelectFileNumber(fileNumber)
    End Sub

    ''' <summary>
    ''' Opens the file only if a master record exists. If the database cannot be initialized,
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub SelectFileNumber(ByVal fileNumber As String)
        Dim db As DbRoutines = New DbRoutines
        If db.InitializeCodebase(dataPaths.DatabasesPath) = True Then
            Dim ccMaster As New welteTix.CcMasterDAL(dataPaths.DatabasesPath, db)
            If ccMaster.GetRecord(fileNumber) IsNot Nothing Then
                AddNewFile(fileNumber, True, True)
            Else
                MessageBox.Show("File number " & fileNumber & " does not exist.")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub uxSearchButton_Click(sender As Object, e As EventArgs) Handles uxSearchButton.Click
        Dim fileNumberToFind As String = uxFileNumbers.Text.Trim

        If fileNumberToFind <> String.Empty Then
            Dim db As DbRoutines = New DbRoutines
            If db.InitializeCodebase(dataPaths.DatabasesPath) = True Then
                Dim ccMaster As New welteTix.CcMasterDAL(dataPaths.DatabasesPath, db)
                ' The grid appears only when the partial match finds records, and it gets focus so
                ' RadGridView1_LostFocus can hide it.
                Dim cms As List(Of CCMASTER) = ccMaster.GetRecordPartial(uxFileNumbers.Text.Trim)
                If cms.Count > 0 Then
                    RadGridView1.DataSource = cms
                    welteTix.HelperFunctions.ResizeGridColumns(RadGridView1)
                    RadGridView1.Visible = True
                    RadGridView1.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub RadGridView1_LostFocus(sender As Object, e As EventArgs) Handles RadGridView1.LostFocus
        ' Hiding and unbinding on focus loss dismisses the results once the user clicks elsewhere.
        RadGridView1.Visible = False
        RadGridView1.DataSource = Nothing
    End Sub

    Private Sub RadGridView1_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView1.CellDoubleClick
        ' A row without a bound record ends the handler early; otherwise its file number goes
        ' through the same check as typed input.
        Dim cm As CCMASTER = CType(e.Row.DataBoundItem, CCMASTER)
        If cm Is Nothing Then Exit Sub
        SelectFileNumber(cm.FILENO)
        RadGridView1.Visible = False
        RadGridView1.DataSource = Nothing
    End Sub

    Private Sub MainForm_Closing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' For DatabasesPath "D:\Data" and tab "F100", the folder deleted is "D:\Data\ARCHIVE
            ' DOCUMENTS\F100\Downloads". Each page's errors are swallowed so one locked folder
            ' does not stop the rest.
            For Each page As Telerik.WinControls.UI.RadPageViewPage In uxMainPageView.Pages
                Try
                    If Directory.Exists(dataPaths.DatabasesPath & "\ARCHIVE DOCUMENTS\" & page.Text & "\Downloads") Then
                        System.IO.Directory.Delete(dataPaths.DatabasesPath & "\ARCHIVE DOCUMENTS\" & page.Text & "\Downloads", True)
                    End If
                Catch

                End Try
            Next
        Catch ex As Exception

        End Try

        ' Normal saves state, location and size. Maximized saves state and location but keeps the
        ' last normal size. Minimized changes nothing, so the values loaded at startup are written
        ' back.
        Select Case Me.WindowState
            Case Windows.Forms.FormWindowState.Normal
                viewerOptions.WindowState = CInt(Me.WindowState)
                viewerOptions.Location = Me.Location
                viewerOptions.Size = Me.Size
            Case Windows.Forms.FormWindowState.Maximized
                viewerOptions.WindowState = CInt(Me.WindowState)
                viewerOptions.Location = Me.Location
        End Select

        dalreZa.ViewerOptions.SaveSettings(viewerOptions)
    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Load already created this tab, so this call only reselects it through AddNewFile's
        ' duplicate check.
        If branchCurrent.Files IsNot Nothing AndAlso Not String.IsNullOrEmpty(branchCurrent.Files.LastFile_1) Then
            AddNewFile(branchCurrent.Files.LastFile_1, False, True)
        End If
        RadAboutBox1.Close()
    End Sub

    Private Sub MainForm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        If Me.WindowState <> Windows.Forms.FormWindowState.Minimized Then
            ' Centers the picture horizontally; for a width of 1000 and a picture width of 200,
            ' Left becomes 400. Minimized is skipped because the form width is then too small to
            ' center against.
            PictureBox1.Left = Me.Width / 2 - PictureBox1.Width / 2
        End If
    End Sub

    Private Sub uxMainPageView_PageAdded(sender As Object, e As Telerik.WinControls.UI.RadPageViewEventArgs) Handles uxMainPageView.PageAdded
        ' Styles the newest tab header with a single border matching the content area, relying on
        ' the added page being last in the item list.
        CType(uxMainPageView.ViewElement.Items.Item(uxMainPageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).DrawBorder = True
        CType(uxMainPageView.ViewElement.Items.Item(uxMainPageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).BorderColor = TryCast(uxMainPageView.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).ContentArea.BorderColor
        CType(uxMainPageView.ViewElement.Items.Item(uxMainPageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
    End Sub

    Private Sub uxImportPath_Click(sender As Object, e As EventArgs) Handles uxImportPath.Click

    End Sub

    Private Sub uxFileNumbers_Click(sender As Object, e As EventArgs) Handles uxFileNumbers.Click

    End Sub

    Private Sub uxDownloadAllDocuments_Click(sender As Object, e As EventArgs) Handles uxDownloadAllDocuments.Click
        ' The dialog gets the cached client id and number; it is modal, and Using disposes it on
        ' return.
        Using frmDownDocs As New frmDownloadDocs
            frmDownDocs._ClientID = _clientId
            frmDownDocs._ClientNo = _clientNo
            frmDownDocs._dataPaths = dataPaths

            frmDownDocs.StartPosition = FormStartPosition.CenterParent
            frmDownDocs.ShowDialog()
        End Using
    End Sub

    Private Sub uxMainPageView_PageRemoved(sender As Object, e As Telerik.WinControls.UI.RadPageViewEventArgs) Handles uxMainPageView.PageRemoved
        Try
            ' Cleans up the closed file's Downloads folder; errors are ignored so the page is
            ' still disposed.
            If Directory.Exists(dataPaths.DatabasesPath & "\ARCHIVE DOCUMENTS\" & e.Page.Text & "\Downloads") Then
                System.IO.Directory.Delete(dataPaths.DatabasesPath & "\ARCHIVE DOCUMENTS\" & e.Page.Text & "\Downloads", True)
            End If
        Catch ex As Exception

        End Try

        ' Disposing the page also disposes the DocsPanelControl it hosts.
        e.Page.Dispose()
    End Sub

    Private Sub uxRefreshFileList_Click(sender As Object, e As EventArgs) Handles uxRefreshFileList.Click

        ' Reloads branches from settings and reselects the MRU branch; if none matches,
        ' branchCurrent keeps the earlier object.
        branches = dalreZa.Branches.GetSettings
        For Each branch As dalreZa.Branches.Branch In branches.Branches.ToList
            If String.Compare(personalOptions.MRUCompany, branch.name, True) = 0 Then
                branchCurrent = branch
                Exit For
            End If
        Next

        ' An already open LastFile_1 is only reselected by AddNewFile.
        If branchCurrent.Files IsNot Nothing AndAlso Not String.IsNullOrEmpty(branchCurrent.Files.LastFile_1) Then
            AddNewFile(branchCurrent.Files.LastFile_1, False, True)
        End If
    End Sub


End Class
