' Moves or copies documents from a local import folder into per-file archive folders under a
' chosen branch, and lists the documents already held for a chosen file number, either from that
' archive folder or from a remote document service. Load reads the settings, binds the branch
' dropdown and fills the source grid. Picking a branch reads its license file to set the client
' number, client id and cloud flag, then fills the recent file-number list. Picking or typing a
' file number sets the target folder and enables Move only when that number exists in the branch
' data. Move and Copy file each selected source document, record a history row, upload it when the
' client keeps documents in the cloud, then reload both grids. The fields _clientNo, _clientId,
' _docsInCloud, _ccMasterId and _targetPath carry state between these handlers, so a branch has to
' be chosen before a file number for them to match.
Imports System.IO
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports SKCLNET
Imports welteTix
Imports dalreZa

Public Class MainForm
    ''' <summary>
    ''' Reloaded by GetLicenseInfo from the branch selected in the target dropdown.
    ''' </summary>
    Public companyOptions As CompanyOptions = Nothing
    Public personalOptions As TelteNex = Nothing
    ''' <summary>
    ''' Branches sorted by name and bound to the target dropdown. With more than one branch, a blank
    ''' entry with empty name and path sits at index 0; the branch handler skips it for its empty
    ''' path and filing refuses it for its empty name.
    ''' </summary>
    Private branchesTarget As New List(Of Branches.Branch)
    ''' <summary>
    ''' Roots every archive path built here. Its Path is joined to "DATA\..." with no separator
    ''' added, so it is relied on to end in one. It starts as the remembered company's branch and is
    ''' replaced by LoadLastFiles with the selected dropdown item.
    ''' </summary>
    Public branchCurrent As New Branches.Branch
    ''' <summary>
    ''' Built in Load from branchCurrent, then rebuilt by each successful GetLicenseInfo from the
    ''' dropdown selection.
    ''' </summary>
    Public dataPaths As DataPaths = Nothing
    Public viewerOptions As ViewerOptions = Nothing
    ''' <summary>
    ''' Bound to the source grid; LoadSourceDocuments clears and refills this same instance.
    ''' </summary>
    Private _sourceDocs As New BindingList(Of Documents)
    ''' <summary>
    ''' Bound to the target grid; LoadTargetDocuments swaps in a new sorted instance, while the
    ''' recent-file handler refills whichever instance is current.
    ''' </summary>
    Private _targetDocs As New BindingList(Of Documents)
    ''' <summary>
    ''' Branch path, "DATA\ARCHIVE DOCUMENTS\" and the trimmed file number, with no trailing
    ''' separator, so readers join file names with "\".
    ''' </summary>
    Private _targetPath As String = String.Empty
    ''' <summary>
    ''' Set to True only by GetLicenseInfo when the client record says its documents are in the
    ''' cloud; nothing in this form sets it back to False. It decides whether target listings come
    ''' from disk or from the service.
    ''' </summary>
    Private _docsInCloud As Boolean = False
    ''' <summary>
    ''' Read from the license file serial, with the last dash removed when the serial has more than
    ''' one.
    ''' </summary>
    Private _clientNo As String = String.Empty
    ''' <summary>
    ''' Set from the service lookup in GetLicenseInfo; 0 means no lookup has succeeded, and
    ''' downloads are refused while it is 0.
    ''' </summary>
    Private _clientId As Integer = 0
    ''' <summary>
    ''' Set only when a recent file number is picked while documents are in the cloud; downloads are
    ''' refused while it is 0.
    ''' </summary>
    Private _ccMasterId As Integer = 0
    ''' <summary>
    ''' Open, Rename and Delete menu for source rows, built once in Load and swapped in by the
    ''' source grid's ContextMenuOpening.
    ''' </summary>
    Private _contextDocs As RadContextMenu = New RadContextMenu()
    ''' <summary>
    ''' The user name is shown on the form and written into the history table with each filed
    ''' document.
    ''' </summary>
    Private _creds As welteTix.Models.Credentials.LinkCredentials = New welteTix.Models.Credentials.LinkCredentials

    ''' <summary>
    ''' Settings are read before the branch list so the remembered company can choose the current
    ''' branch, and that branch's path must be known before dataPaths, credentials and the license
    ''' can be read.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.uxBranchRecentFilesDropDown.DropDownListElement.EditableElement.TextBox.TextBoxItem.CharacterCasing = CharacterCasing.Upper
        ' Each menu item is followed by a separator; menuItem is reused for the next item once its
        ' handler is attached.
        Dim menuItem As New RadMenuItem()
        menuItem.Text = "Open"
        menuItem.Name = "uxOpenDocument"
        AddHandler menuItem.Click, AddressOf uxOpenDocument_Click
        _contextDocs.Items.Add(menuItem)
        _contextDocs.Items.Add(New RadMenuSeparatorItem())
        menuItem = Nothing

        menuItem = New RadMenuItem()
        menuItem.Text = "Rename"
        menuItem.Name = "uxRenameDocument"
        AddHandler menuItem.Click, AddressOf uxRenameDocument_Click
        _contextDocs.Items.Add(menuItem)
        _contextDocs.Items.Add(New RadMenuSeparatorItem())
        menuItem = Nothing

        menuItem = New RadMenuItem()
        menuItem.Text = "Delete"
        menuItem.Name = "uxDeleteDocument"
        AddHandler menuItem.Click, AddressOf uxDeleteDocument_Click
        _contextDocs.Items.Add(menuItem)
        _contextDocs.Items.Add(New RadMenuSeparatorItem())

        ' personalOptions supplies MRUCompany, which picks the current branch below.
        personalOptions = TelteNex.GetSettings
        viewerOptions = ViewerOptions.GetSettings

        '  ***********************************************
        '  ** Branches Target
        '  ***********************************************
        Dim branchesSettings As Branches = Branches.GetSettings()
        ' With no branches set up, the form closes and the rest of Load does not run.
        If branchesSettings Is Nothing OrElse branchesSettings.Branches Is Nothing OrElse branchesSettings.Branches.Count = 0 Then
            MessageBox.Show("Could not find any branches setup. Quitting...")
            Close()
            Return
        End If
        branchesTarget = branchesSettings.Branches.OrderBy(Function(c) c.name).ToList()
        branchCurrent = Branches.GetCurrentByName(personalOptions.MRUCompany)

        ' A single branch is bound alone; with two or more, the blank entry is put first.
        If branchesTarget.Count > 1 Then
            Dim blankBranch As New Branches.Branch
            blankBranch.name = String.Empty
            blankBranch.Path = String.Empty
            branchesTarget.Insert(0, blankBranch)
        End If

        ' DisplayMember and ValueMember are set before DataSource so the binding shows names and
        ' uses paths as values; SelectedValue then selects the remembered branch by its path.
        uxBranchTargetDropDown.DisplayMember = "name"
        uxBranchTargetDropDown.ValueMember = "path"
        uxBranchTargetDropDown.DataSource = branchesTarget
        uxBranchTargetDropDown.SelectedValue = branchCurrent.Path
        dataPaths = New DataPaths(branchCurrent.Path)

        ' Read from the branch's databases folder; only userName is used on this form.
        _creds = Classes.Credentials.GetLinkCredentials(dataPaths.DatabasesPath)
        uxUser.Text = _creds.userName

        Me.uxRefreshSource.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed

        Dim extension As String = ".pdf"
        ' Seeds the icon cache with a ".pdf" entry; CellFormatting adds icons for other extensions
        ' under the same extension key as it meets them.
        Me.ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)

        ' Restores the last import folder before the source grid is loaded from it.
        Me.uxSourceImportPath.Text = viewerOptions.DoxMoverSourcePath

        ' The result is not checked; a missing or unreadable license only shows a message and
        ' leaves the client fields at their defaults.
        GetLicenseInfo(dataPaths.CompanyFolderPath)
        ' The first call fills the grid and then runs the scanned-document check; the second only
        ' reloads the grid, so it shows the folder as it stands after that check.
        LoadSourceDocuments(False)
        LoadSourceDocuments(True)

    End Sub

    Private Sub uxBranchTargetDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxBranchTargetDropDown.SelectedValueChanged
        ' The blank entry has an empty path and is ignored; any other branch has its license read,
        ' which refreshes client id, cloud flag, options and paths, and then gets its recent file
        ' numbers listed.
        If uxBranchTargetDropDown.SelectedValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(CStr(uxBranchTargetDropDown.SelectedValue)) AndAlso Not Me.uxBranchTargetDropDown.Name = String.Empty Then
            GetLicenseInfo(CStr(uxBranchTargetDropDown.SelectedValue))
            LoadLastFiles()
        End If
    End Sub

    ''' <summary>
    ''' path is joined straight to "COMPANY.LF", so it must end in a separator. Returns False, after
    ''' a message, when the file is missing or its handle is 0; otherwise it reads the serial into
    ''' _clientNo, asks the service for that client, and reloads companyOptions and dataPaths. Those
    ''' two come from the dropdown's selected value, not from path, so a caller passing another
    ''' folder still gets the selected branch's options.
    ''' </summary>
    Private Function GetLicenseInfo(ByVal path As String) As Boolean
        If Not IO.File.Exists($"{path}COMPANY.LF") Then
            MessageBox.Show($"License file not found...{Chr(13) & Chr(10)}{path}")
            Return False
        Else
            Dim FirmUpdate As welteTix.ccLink.tblClient
            ' The handle is read straight after the initializer, and 0 there is taken to mean the
            ' file could not be opened.
            Dim LF As New SKCLNET.LFile With {.LFOpenFlags = 0,
                .LFType = SKLFTYPES.SKLF_DAT,
                .LFPassword = "YOUR_LICENSE_FILE_PASSWORD",
                .CPAlgorithm = &H10000,
                .CPTolerance = 20,
                .LFName = $"{path}COMPANY.LF"}

            If LF.LFHandle = 0 Then
                MessageBox.Show($"Could not open license file.{Chr(13) & Chr(10)}{Chr(13) & Chr(10)}{path}COMPANY.LF")
                Return False
            End If

            '  ** Get CLIENT NO **
            _clientNo = LF.SerialText.Trim

            '  ** Client No. jumbled up, will correct code here**
            If _clientNo.Split(CChar("-")).Length - 1 > 1 Then
                ' Reached only when the serial has two or more dashes, and just the last one is
                ' dropped. For "AB-12-34", Split gives three parts, LastIndexOf returns 5, and the
                ' result is "AB-1234". A serial with one dash is kept as it is.
                Dim Dashloc As Integer = _clientNo.LastIndexOf("-")
                _clientNo = _clientNo.Substring(0, Dashloc) & _clientNo.Substring(Dashloc + 1)
            End If

            '  ** Close file **
            LF.LFClose()
            ' The file is closed before the service call, since only the serial was needed from
            ' it.
            LF = Nothing
            ' There is no Try here, so a failing service call raises to the caller.
            Using client As New welteTix.ccLink.TelteNexClient
                FirmUpdate = client.GetClientByClientNo(_clientNo)
            End Using

            '  ** Update **
            If FirmUpdate IsNot Nothing Then
                ' With no client record, _clientId and _docsInCloud keep whatever the previous
                ' branch left in them.
                _clientId = FirmUpdate.ClientId
                ' A null or False AreDocsInCloud leaves the flag as it was; only a stored True
                ' sets it.
                If FirmUpdate.AreDocsInCloud.HasValue Then
                    If FirmUpdate.AreDocsInCloud = True Then
                        _docsInCloud = True
                    End If
                End If
            End If

            companyOptions = CompanyOptions.GetSettings(CStr(uxBranchTargetDropDown.SelectedValue))
            dataPaths = New DataPaths(CStr(uxBranchTargetDropDown.SelectedValue))

            ' Also returned when the service found no client record.
            Return True
        End If
    End Function
    ''' <summary>
    ''' Shared by both grids. Telerik grids reuse cell elements as rows scroll, so each path sets or
    ''' resets the enabled state and icon values; without the resets an icon from the name column
    ''' could appear in another cell. Rows with a non-empty Opened value are disabled and grayed;
    ''' every document built in this form has an empty Opened, so its rows stay enabled and white.
    ''' </summary>
    Private Sub CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocumentsTargetGridView.CellFormatting, uxDocumentsSourceGridView.CellFormatting
        Try
            If e.Row.Cells Is Nothing OrElse e.Row.Cells("Opened").Value Is Nothing OrElse e.Row.Cells("Opened").Value.ToString = String.Empty Then
                e.CellElement.Enabled = True
                e.CellElement.BackColor = Color.White
            Else
                e.CellElement.Enabled = False
                e.CellElement.BackColor = Color.LightGray
            End If

            Select Case e.Column.Name.ToLower
                ' Header cells are skipped because their value is the column title, which CLng
                ' cannot convert. A size of 0 shows blank; 1234567 shows as "1,234,567" in a
                ' culture that groups with commas.
                Case "size"
                    If TypeOf (e.CellElement) Is GridHeaderCellElement Then
                        Exit Select
                    End If
                    Dim num As Long = CLng(e.CellElement.Value)
                    If num = 0 Then
                        e.CellElement.Text = String.Empty
                    Else
                        e.CellElement.Text = num.ToString("N0")
                    End If

                ' Icons are cached by extension. GetExtension includes the dot, as in ".docx", so
                ' the prefix step acts only when there is no extension: "notes" gives "", which
                ' becomes ".", and all extensionless files share that key.
                Case "documentname"
                    Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)
                    If doc IsNot Nothing Then
                        Dim extension As String = Path.GetExtension(doc.name)
                        If extension.IndexOf(".") = -1 Then
                            extension = "." & extension
                        End If
                        If Not Me.ImageList1.Images.ContainsKey(extension) Then
                            Me.ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
                        End If
                        CType(e.CellElement, LightVisualElement).Image = Me.ImageList1.Images(extension)
                        CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                        CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                    Else
                        ' Without a bound document, the locally set image values are cleared so a
                        ' reused element shows no stale icon.
                        e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                        e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                        e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                    End If
                Case Else
                    e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)

            End Select
            ' The exact type is compared, so only plain command cells change; when the button
            ' carries an image, its fill and border are hidden so just the image shows.
            If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
                Dim cell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
                If cell IsNot Nothing AndAlso CType(CType(e.CellElement.Children(0), RadButtonElement), RadButtonItem).Image IsNot Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        Catch ex As Exception
            ' The event runs for each cell, so a repeated error shows one box per cell.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The folder text is joined directly to each file name, so it must end in a separator;
    ''' PathAddBackslash ensures that when the folder is picked by browsing. With loadOnly False,
    ''' the scanned-document check runs after the grid is filled, and callers then load again with
    ''' True to show the result. A missing or empty folder leaves an empty grid.
    ''' </summary>
    Public Sub LoadSourceDocuments(ByVal loadOnly As Boolean)
        _sourceDocs.Clear()
        Dim docPath As String = uxSourceImportPath.Text
        Try
            If docPath <> String.Empty AndAlso Directory.Exists(docPath) Then
                If docPath <> String.Empty AndAlso Directory.Exists(docPath) Then
                    Dim di As DirectoryInfo

                    Dim fis() As FileInfo
                    di = New DirectoryInfo(docPath)
                    ' Top folder only; subfolders are not searched.
                    fis = di.GetFiles("*.*")

                    ' fis.Count is an Integer read as a Boolean, so any count above zero passes.
                    If fis.Count Then
                        For Each fi As FileInfo In fis
                            Select Case Path.GetExtension(fi.FullName).ToUpper()
                                ' Extensions are compared in upper case; this list also takes .EML
                                ' and .MSG, which the disk listings of the target folder leave
                                ' out.
                                Case ".BMP",
                                 ".DCX",
                                 ".DOC",
                                 ".DOCX",
                                 ".DXF",
                                 ".EPS",
                                 ".FPX",
                                 ".FMF",
                                 ".GIF",
                                 ".IMG",
                                 ".JPG",
                                 ".JPEG",
                                 ".JP2",
                                 ".PCD",
                                 ".PCX",
                                 ".PDF",
                                 ".PNG",
                                 ".RTF",
                                 ".TGA",
                                 ".TIF",
                                 ".TIFF",
                                 ".TXT",
                                 ".WMF",
                                 ".WPG",
                                 ".XML",
                                 ".EML",
                                 ".MSG"

                                    Dim document As New Documents
                                    document.name = fi.Name
                                    document.displayText = fi.Name
                                    ' Built from the folder text rather than fi.FullName, so it
                                    ' keeps the folder exactly as typed.
                                    document.fullName = docPath & document.name
                                    document.createDate = fi.CreationTime
                                    document.modifiedDate = fi.LastWriteTime
                                    ' Local files carry id 0; an empty Opened keeps the row
                                    ' enabled in CellFormatting.
                                    document.id = 0
                                    document.Opened = String.Empty

                                    ' ** Get size for local file **
                                    document.fileSize = fi.Length
                                    _sourceDocs.Add(document)

                                Case Else
                            End Select
                        Next
                    End If
                End If
            End If
            ' Clearing the source first makes the grid rebind even though the same list instance
            ' is assigned again.
            Me.uxDocumentsSourceGridView.DataSource = Nothing
            Me.uxDocumentsSourceGridView.DataSource = _sourceDocs
            If _sourceDocs.Count > 0 Then
                ' After resizing, CurrentRow is cleared, so the grid opens with no current row.
                uxDocumentsSourceGridView.ChildRows(0).IsCurrent = True
            End If
            HelperFunctions.ResizeGridColumns(uxDocumentsSourceGridView)
            Me.uxDocumentsSourceGridView.CurrentRow = Nothing
            Me.uxDocumentsSourceGridView.TableElement.Update(GridUINotifyAction.StateChanged)
        Catch ex As Exception
            ' The scanned-document check below still runs after an error, because it sits outside
            ' the Try.
            MessageBox.Show(Me, ex.Message, "LoadSourceDocuments")
        End Try

        ' ** Check for any Scanned documents and complete the process for processing images **
        If Not loadOnly Then
            ' Runs against the current branch's DATA folder, not the import folder.
            Dim ccData As New welteTix.ccData
            ccData.CheckScannedDocs(String.Empty, branchCurrent.Path & "DATA\")
        End If


    End Sub

    ''' <summary>
    ''' When documents are not in the cloud it reads _targetPath on disk; otherwise it asks the
    ''' service for documents under _ccMasterId and _clientId. Either way the result is sorted by
    ''' name into a new BindingList and rebound. Cloud entries point at a Downloads subfolder that
    ''' may not hold the file yet; the target grid's command cell downloads it there before opening.
    ''' </summary>
    Public Sub LoadTargetDocuments()
        _targetDocs.Clear()
        Try
            If Not _docsInCloud Then
                Dim docPath As String = _targetPath
                If Directory.Exists(docPath) Then
                    Dim di As DirectoryInfo
                    Dim fis() As FileInfo
                    di = New DirectoryInfo(docPath)
                    fis = di.GetFiles("*.*")
                    If fis.Count Then
                        For Each fi As FileInfo In fis
                            Select Case Path.GetExtension(fi.FullName).ToUpper()
                                Case ".BMP",
                                 ".DCX",
                                 ".DOC",
                                 ".DOCX",
                                 ".DXF",
                                 ".EPS",
                                 ".FPX",
                                 ".FMF",
                                 ".GIF",
                                 ".IMG",
                                 ".JPG",
                                 ".JPEG",
                                 ".JP2",
                                 ".PCD",
                                 ".PCX",
                                 ".PDF",
                                 ".PNG",
                                 ".RTF",
                                 ".TGA",
                                 ".TIF",
                                 ".TIFF",
                                 ".TXT",
                                 ".WMF",
                                 ".WPG",
                                 ".XML"

                                    Dim document As New Documents
                                    document.name = fi.Name
                                    document.displayText = fi.Name
                                    ' _targetPath has no trailing separator, hence the "\" here.
                                    document.fullName = docPath & "\" & document.name
                                    document.createDate = fi.CreationTime
                                    document.modifiedDate = fi.LastWriteTime
                                    document.id = 0
                                    document.Opened = String.Empty

                                    ' ** Get size for local file **
                                    document.fileSize = fi.Length
                                    _targetDocs.Add(document)

                                Case Else
                            End Select
                        Next
                    End If
                End If
            Else
                Dim docs As New List(Of welteTix.ccLink.tblDocument)
                Using linkClient As New welteTix.ccLink.TelteNexClient
                    ' Needs _ccMasterId from the recent-file handler; a failing call ends in the
                    ' Catch below with an empty grid.
                    docs = linkClient.GetDocumentsByCCMasterID(_ccMasterId, _clientId, String.Empty).ToList
                End Using

                For Each doc In docs       ' ** ccMasterDocuments **
                    ' ** Document Values **
                    Dim document As New Documents
                    document.name = doc.DocumentName
                    document.displayText = doc.DocumentName
                    document.id = doc.DocumentID
                    document.createDate = doc.CreatedDateTime
                    document.fileSize = doc.FileSize
                    ' A null modified time falls back to the creation time.
                    If doc.ModifiedDateTime Is Nothing Then
                        document.modifiedDate = doc.CreatedDateTime
                    Else
                        document.modifiedDate = doc.ModifiedDateTime
                    End If
                    ' Where a downloaded copy lands; DownloadDocumentFromCloud takes this path's
                    ' folder as its archive path.
                    document.fullName = _targetPath & "\Downloads\" & document.name
                    document.Opened = String.Empty

                    '  **Check file extension here, like we do with directory files **
                    Select Case Path.GetExtension(doc.DocumentName).ToUpper()
                        Case ".BMP",
                         ".DCX",
                         ".DOC",
                         ".DOCX",
                         ".DXF",
                         ".EPS",
                         ".FPX",
                         ".FMF",
                         ".GIF",
                         ".IMG",
                         ".JPG",
                         ".JPEG",
                         ".JP2",
                         ".PCD",
                         ".PCX",
                         ".PDF",
                         ".PNG",
                         ".RTF",
                         ".TGA",
                         ".TIF",
                         ".TIFF",
                         ".TXT",
                         ".WMF",
                         ".WPG",
                         ".XML",
                         ".EML",
                         ".MSG"
                        ' Continue For drops other types before they are added.
                        Case Else
                            Continue For
                    End Select

                    ' ** Add to Collection **
                    _targetDocs.Add(document)
                Next
            End If
            ' From here on the grid is bound to this new, name-sorted instance.
            Me._targetDocs = New BindingList(Of Documents)((From d In _targetDocs Select d Order By d.name Ascending).ToList)
            Me.uxDocumentsTargetGridView.DataSource = Nothing
            Me.uxDocumentsTargetGridView.DataSource = _targetDocs
            If _targetDocs.Count > 0 Then
                uxDocumentsTargetGridView.ChildRows(0).IsCurrent = True
            End If
            HelperFunctions.ResizeGridColumns(uxDocumentsTargetGridView)
            Me.uxDocumentsTargetGridView.CurrentRow = Nothing
            Me.uxDocumentsTargetGridView.TableElement.Update(GridUINotifyAction.StateChanged)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadTargetDocuments")
        End Try
    End Sub
    ''' <summary>
    ''' Makes the selected branch branchCurrent and lists its recent file numbers: a blank item
    ''' first, then each non-empty LastFile_1 to LastFile_10 in order. VB compares Nothing as equal
    ''' to String.Empty, so unset slots are skipped too. With no Files record only the blank item
    ''' remains.
    ''' </summary>
    Private Sub LoadLastFiles()
        uxBranchRecentFilesDropDown.Items.Clear()
        uxBranchRecentFilesDropDown.Items.Add(String.Empty)
        If uxBranchTargetDropDown.SelectedItem IsNot Nothing Then
            branchCurrent = uxBranchTargetDropDown.SelectedItem.DataBoundItem
            If branchCurrent.Files IsNot Nothing Then
                If branchCurrent.Files.LastFile_1 <> String.Empty Then
                    Me.uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_1)
                End If
                If branchCurrent.Files.LastFile_2 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_2)
                End If
                If branchCurrent.Files.LastFile_3 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_3)
                End If
                If branchCurrent.Files.LastFile_4 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_4)
                End If
                If branchCurrent.Files.LastFile_5 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_5)
                End If
                If branchCurrent.Files.LastFile_6 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_6)
                End If
                If branchCurrent.Files.LastFile_7 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_7)
                End If
                If branchCurrent.Files.LastFile_8 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_8)
                End If
                If branchCurrent.Files.LastFile_9 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_9)
                End If
                If branchCurrent.Files.LastFile_10 <> String.Empty Then
                    uxBranchRecentFilesDropDown.Items.Add(branchCurrent.Files.LastFile_10)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a small modal dialog in code asking for a file number for filename. Enter triggers OK
    ''' through AcceptButton, whose DialogResult is OK. The typed text is returned through input
    ''' whichever button closed the dialog, so callers must check the result before using it.
    ''' </summary>
    Private Shared Function ShowInputDialog(ByRef input As String, ByVal filename As String) As DialogResult
        Dim size As System.Drawing.Size = New System.Drawing.Size(323, 123)
        Dim inputBox As System.Windows.Forms.Form = New System.Windows.Forms.Form()
        inputBox.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        inputBox.ClientSize = size
        inputBox.Text = "Missing File Number."

        Dim label1 As Telerik.WinControls.UI.RadLabel = New Telerik.WinControls.UI.RadLabel()
        label1.AutoSize = True
        label1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point, 0)
        label1.Location = New System.Drawing.Point(13, 13)
        label1.Name = "label1"
        label1.Size = New System.Drawing.Size(157, 23)
        label1.TabIndex = 0
        label1.Text = "File Number for :" & filename
        inputBox.Controls.Add(label1)

        Dim textBox1 As Telerik.WinControls.UI.RadTextBox = New Telerik.WinControls.UI.RadTextBox()
        textBox1.Font = New Font("Arial", 10.2, FontStyle.Regular, GraphicsUnit.Point, 0)
        textBox1.Location = New System.Drawing.Point(16, 41)
        textBox1.Name = "textBox1"
        textBox1.Size = New System.Drawing.Size(292, 27)
        textBox1.TabIndex = 1
        inputBox.Controls.Add(textBox1)

        Dim okButton As Telerik.WinControls.UI.RadButton = New Telerik.WinControls.UI.RadButton()
        okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        okButton.Font = New Font("Arial", 10.2, FontStyle.Regular, GraphicsUnit.Point, 0)
        okButton.Location = New System.Drawing.Point(80, 74)
        okButton.Name = "okButton"
        okButton.Size = New System.Drawing.Size(111, 35)
        okButton.TabIndex = 2
        okButton.Text = "&OK"
        inputBox.Controls.Add(okButton)

        Dim cancelButton As Telerik.WinControls.UI.RadButton = New Telerik.WinControls.UI.RadButton()
        cancelButton.Font = New Font("Arial", 10.2, FontStyle.Regular, GraphicsUnit.Point, 0)
        cancelButton.Location = New System.Drawing.Point(197, 74)
        cancelButton.Name = "cancelButton"
        cancelButton.Size = New System.Drawing.Size(111, 35)
        cancelButton.TabIndex = 3
        cancelButton.Text = "&Cancel"
        inputBox.Controls.Add(cancelButton)

        inputBox.AcceptButton = okButton
        inputBox.CancelButton = cancelButton

        Dim result As DialogResult = inputBox.ShowDialog()
        input = textBox1.Text
        Return result
    End Function
    ''' <summary>
    ''' Trims the path and makes it end in a separator, keeping the style in use: "C:\Scans" becomes
    ''' "C:\Scans\", "C:/Scans" becomes "C:/Scans/", and a path already ending in either is returned
    ''' unchanged.
    ''' </summary>
    Private Function PathAddBackslash(ByVal pathName As String) As String
        Dim stringSeparator As String = Path.DirectorySeparatorChar.ToString()
        Dim stringAltSeparator As String = Path.AltDirectorySeparatorChar.ToString()

        pathName = pathName.Trim()

        ' if it already has a backslash on the end, return as is
        If pathName.EndsWith(stringSeparator) OrElse pathName.EndsWith(stringAltSeparator) Then
            Return pathName
        End If

        ' A path using the alternate separator anywhere gets that one, so "C:\a/b" ends with "/".
        If pathName.Contains(stringAltSeparator) Then
            Return pathName + stringAltSeparator
        End If

        ' otherwise add a backslash and return
        Return pathName + stringSeparator
    End Function
    ''' <summary>
    ''' In the cloud case it first looks up _ccMasterId for the client and file number, then lists
    ''' through LoadTargetDocuments. The disk case repeats that method's disk listing inline,
    ''' without its name sort and without clearing the current row.
    ''' </summary>
    Private Sub uxBranchRecentFilesDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxBranchRecentFilesDropDown.SelectedIndexChanged
        _targetPath = branchCurrent.Path & "DATA\ARCHIVE DOCUMENTS\" & uxBranchRecentFilesDropDown.Text.Trim
        If _docsInCloud Then
            Using linkClient As New welteTix.ccLink.TelteNexClient()
                _ccMasterId = linkClient.GetCCMasterIdByClientIdAndFileNo(_clientId, uxBranchRecentFilesDropDown.Text)
            End Using
            LoadTargetDocuments()
        Else
            ' ** For non-cloud documents **
            _targetDocs.Clear()
            Dim docPath As String = _targetPath
            If Directory.Exists(docPath) Then
                Dim di As DirectoryInfo
                Dim fis() As FileInfo
                di = New DirectoryInfo(docPath)
                fis = di.GetFiles("*.*")
                If fis.Count Then
                    For Each fi As FileInfo In fis
                        Select Case Path.GetExtension(fi.FullName).ToUpper()
                            Case ".BMP",
                             ".DCX",
                             ".DOC",
                             ".DOCX",
                             ".DXF",
                             ".EPS",
                             ".FPX",
                             ".FMF",
                             ".GIF",
                             ".IMG",
                             ".JPG",
                             ".JPEG",
                             ".JP2",
                             ".PCD",
                             ".PCX",
                             ".PDF",
                             ".PNG",
                             ".RTF",
                             ".TGA",
                             ".TIF",
                             ".TIFF",
                             ".TXT",
                             ".WMF",
                             ".WPG",
                             ".XML"

                                Dim document As New Documents
                                document.name = fi.Name
                                document.displayText = fi.Name
                                document.fullName = docPath & "\" & document.name
                                document.createDate = fi.CreationTime
                                document.modifiedDate = fi.LastWriteTime
                                document.id = 0
                                document.Opened = String.Empty

                                ' ** Get size for local file **
                                document.fileSize = fi.Length
                                _targetDocs.Add(document)

                            Case Else
                        End Select
                    Next
                End If
            End If
            Me.uxDocumentsTargetGridView.DataSource = Nothing
            Me.uxDocumentsTargetGridView.DataSource = _targetDocs
            HelperFunctions.ResizeGridColumns(uxDocumentsTargetGridView)
            If _targetDocs.Count > 0 Then
                uxDocumentsTargetGridView.ChildRows(0).IsCurrent = True
            End If
        End If
    End Sub
    Private Sub uxDocumentsSourceGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsSourceGridView.CellEndEdit
        ' Any failing statement is skipped, so a row without a Documents item just falls through.
        On Error Resume Next
        If Me.uxDocumentsSourceGridView.CurrentRow IsNot Nothing Then
            uxDocumentsSourceGridView.CurrentRow.EnsureVisible()
        End If

        Dim edited As Documents = TryCast(e.Row.DataBoundItem, Documents)
        ' After a successful rename, validation has already updated fullName, so the name shown
        ' and the display text follow the real file name on disk (the grid has just stored the
        ' typed text, which may lack the extension, as the name).
        edited.name = Path.GetFileName(edited.fullName)
        edited.displayText = Path.GetFileName(edited.fullName)
        SendKeys.Send("{ENTER}")
        ' Tells the grid rows changed so the updated name and display text are drawn.
        Me.uxDocumentsSourceGridView.TableElement.Update(GridUINotifyAction.RowsChanged)
    End Sub
    ''' <summary>
    ''' Renames the file on disk before the edit is committed. Setting e.Cancel keeps the editor
    ''' open; this happens for characters not allowed in file names and when the new name already
    ''' exists. An empty value changes nothing.
    ''' </summary>
    Private Sub uxDocumentsSourceGridView_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxDocumentsSourceGridView.CellValidating
        If Not uxDocumentsSourceGridView.IsInEditMode Then
            Return
        End If
        If e.Value.ToString().IndexOfAny(Path.GetInvalidFileNameChars()) <> -1 Then
            e.Cancel = True
            Return
        End If

        Dim edited As Documents = CType(e.Row.DataBoundItem, Documents)
        If edited IsNot Nothing Then
            Dim strValue As String = e.Value.ToString().Trim()
            If strValue <> String.Empty Then
                ' A name typed without an extension keeps the old one: "Deed" over "Scan.pdf"
                ' becomes "Deed.pdf".
                If Path.GetExtension(strValue) = String.Empty Then
                    strValue += Path.GetExtension(CStr(e.OldValue))
                End If
                ' The comparison ignores case, so changing only the case of a name does not move
                ' the file.
                If String.Compare(edited.name, strValue, True) <> 0 Then
                    If File.Exists(edited.fullName) Then
                        Dim newFullName As String = edited.fullName.Replace(edited.name, strValue)
                        If File.Exists(newFullName) Then
                            MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                            e.Cancel = True
                            Return
                        Else
                            ' File.Move runs before the fields change, so a failed move raises
                            ' with the document still pointing at its old file.
                            File.Move(edited.fullName, newFullName)
                            edited.name = strValue
                            edited.displayText = strValue
                            edited.fullName = newFullName
                            edited.modifiedDate = Now
                        End If
                    End If
                End If
                Me.uxDocumentsSourceGridView.TableElement.Update(GridUINotifyAction.RowsChanged)
            End If
        End If
    End Sub
    Private Sub uxDocumentsSourceGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsSourceGridView.CommandCellClick
        Dim Doc As Documents = TryCast(e.Row.DataBoundItem, Documents)
        If Doc IsNot Nothing Then
            ' Source files are always local, so no file number is given and the cloud flag is
            ' False.
            Dim docViewer As New DocumentViewer(String.Empty, False, _clientNo, dataPaths.DatabasesPath, Doc, branchCurrent.name, Nothing)
            docViewer.Show(Me)

            ' ** Don't allow email on this form **
            docViewer.DocEmail.Enabled = False
        End If
    End Sub
    Private Sub uxDocumentsTargetGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsTargetGridView.CommandCellClick
        ' Acts on every selected row, not only the clicked one, opening a viewer for each document
        ' whose file exists locally.
        For Each row As GridViewRowInfo In uxDocumentsTargetGridView.SelectedRows
            Dim Doc As Documents = TryCast(row.DataBoundItem, Documents)
            If Doc IsNot Nothing Then
                If _docsInCloud Then
                    ' ** May already be downloaded **
                    If Not Doc.id = "0" AndAlso Not Doc.id = String.Empty Then
                        If File.Exists(Doc.fullName) Then
                            File.Delete(Doc.fullName)
                        End If
                        If Not File.Exists(Doc.fullName) Then
                            '  ** If the Downloads subfolder does not exist, create it
                            If Not Directory.Exists(dataPaths.ArchivedDocumentsPath & uxBranchRecentFilesDropDown.Text & "\Downloads") Then
                                Directory.CreateDirectory(dataPaths.ArchivedDocumentsPath & uxBranchRecentFilesDropDown.Text & "\Downloads")
                            End If
                            If Directory.Exists(dataPaths.ArchivedDocumentsPath & uxBranchRecentFilesDropDown.Text & "\Downloads") Then
                                DownloadDocumentFromCloud(Doc)
                            End If
                        End If
                    End If
                End If
                ' If the download did not produce the file, the row is skipped without a message.
                If File.Exists(Doc.fullName) Then
                    Dim docViewer As New DocumentViewer(uxBranchRecentFilesDropDown.Text, _docsInCloud, _clientNo, dataPaths.DatabasesPath, Doc, branchCurrent.name, Nothing)
                    '   ** Don't allow email on this form **
                    docViewer.DocEmail.Enabled = False
                    docViewer.Show(Me)
                    docViewer.DocEmail.Enabled = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing unless a file number is chosen and both _clientId and _ccMasterId are non-zero.
    ''' Credentials come from the selected branch's BrariZaUser and BrariZaPassword, not from
    ''' _creds, and the modal form saves into the folder of doc.fullName.
    ''' </summary>
    Public Sub DownloadDocumentFromCloud(ByVal doc As Documents)
        '   ** Get document from the cloud **
        Try
            If Not uxBranchRecentFilesDropDown.Text.Trim = String.Empty AndAlso Not _clientId = 0 AndAlso Not _ccMasterId = 0 Then
                Dim creds As welteTix.Models.Credentials.LinkCredentials = New welteTix.Models.Credentials.LinkCredentials
                creds.userName = CType(uxBranchTargetDropDown.SelectedItem.DataBoundItem, Branches.Branch).BrariZaUser
                creds.userPassword = CType(uxBranchTargetDropDown.SelectedItem.DataBoundItem, Branches.Branch).BrariZaPassword
                If creds Is Nothing Then
                    MessageBox.Show("Could not load Credentials.")
                Else
                    Using docDownload As New welteTix.RadForm1()
                        docDownload.creds = creds
                        docDownload.clientId = _clientId
                        docDownload.docId = doc.id
                        docDownload.archivePath = Path.GetDirectoryName(doc.fullName) & "\"
                        docDownload.ccMasterId = _ccMasterId
                        docDownload.clientId = _clientId
                        docDownload.ShowDialog()
                    End Using
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites any target file of the same name, and copies only when documents are not in the
    ''' cloud.
    ''' </summary>
    Private Sub uxStartButton_Click(sender As Object, e As EventArgs)
        For Each row As GridViewRowInfo In uxDocumentsSourceGridView.SelectedRows
            If Not _docsInCloud Then
                File.Copy(uxSourceImportPath.Text & CType(row.DataBoundItem, Documents).name, _targetPath & CType(row.DataBoundItem, Documents).name, True)
            End If
        Next
    End Sub
    Private Sub uxSourceImportPath_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxSourceImportPath.PopupOpening
        ' Cancelling stops the control's own popup; a folder browser is shown instead. The chosen
        ' folder gets a trailing separator, is saved to the viewer settings, and is loaded twice
        ' as in Load.
        e.Cancel = True
        Dim Browse As New System.Windows.Forms.FolderBrowserDialog
        Browse.Description = "Select Import Path"
        Browse.SelectedPath = String.Empty
        Browse.ShowNewFolderButton = True
        If Browse.ShowDialog(Me) = DialogResult.OK Then
            Me.uxSourceImportPath.Text = PathAddBackslash(Browse.SelectedPath)
            viewerOptions.DoxMoverSourcePath = Me.uxSourceImportPath.Text
            ViewerOptions.SaveSettings(viewerOptions)
            LoadSourceDocuments(False)
            LoadSourceDocuments(True)
        End If
    End Sub

    Private Sub uxMoveButton_Click(sender As Object, e As EventArgs) Handles uxMoveButton.Click
        MoveSelectedDocuments(True)
    End Sub

    ''' <summary>
    ''' isMove picks File.Move over File.Copy. For each filed document it re-reads the branch
    ''' license for the client number, writes a DocuMoverHistory row, and uploads when that client
    ''' keeps documents in the cloud. Rows whose file number or name cannot be worked out are
    ''' skipped silently.
    ''' </summary>
    Private Sub MoveSelectedDocuments(ByVal isMove As Boolean)
        For Each row As GridViewRowInfo In uxDocumentsSourceGridView.Rows
            If row.IsSelected Then
                Dim fileNo As String = ""
                Dim Filename As String = ""
                Dim Source As Documents = CType(row.DataBoundItem, Documents)
                ' Names with "_" carry their own file number. A leading "xerox_" in any case is
                ' stripped first: "Xerox_12345_Deed.pdf" has pos 6, so newFile is
                ' "12345_Deed.pdf". "Xerox_Deed.pdf" leaves no underscore, so fileNo stays empty
                ' and the row is skipped.
                Dim pos As Integer = InStr(Source.name, "_", CompareMethod.Text)
                If pos > 0 Then             ' ** Use firm code underscore filename
                    Dim newFile As String = ""
                    If Source.name.Substring(0, pos).ToLower = "xerox_" Then
                        newFile = Source.name.Substring(pos).Trim
                    Else
                        newFile = Source.name.Trim
                    End If
                    ' For "12345_Deed.pdf", nextpos is 6, so fileNo is Substring(0, 5) = "12345"
                    ' and Filename is Substring(6) = "Deed.pdf". A name like "Deed_Final.pdf"
                    ' takes "Deed" as the file number and ignores the Files dropdown.
                    Dim nextpos As Integer = InStr(newFile, "_", CompareMethod.Text)
                    If nextpos > 0 Then
                        fileNo = newFile.Substring(0, nextpos - 1).Trim
                        Filename = newFile.Substring(nextpos).Trim
                    End If
                Else
                    ' Without an underscore, the file number comes from the recent-files box and
                    ' the name is kept whole.
                    fileNo = uxBranchRecentFilesDropDown.Text.Trim
                    Filename = Source.name.Trim
                End If
                If Not fileNo = String.Empty AndAlso Not Filename = String.Empty Then
                    ' ** Have to get filepath from assigned branch **
                    Dim branch As Branches.Branch = CType(uxBranchTargetDropDown.SelectedItem.DataBoundItem, Branches.Branch)
                    If branch IsNot Nothing AndAlso Not branch.name = String.Empty Then
                        ' ** Ensure that directory exists **
                        If Not Directory.Exists(branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo) Then
                            Directory.CreateDirectory(branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo)
                        End If

                        If Directory.Exists(branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo) Then
                            ' An existing file of the same name is deleted first, because
                            ' File.Move throws when the destination exists and File.Copy without
                            ' overwrite does too.
                            If File.Exists(branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo & "\" & Filename) Then
                                File.Delete(branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo & "\" & Filename)
                            End If

                            If isMove Then
                                File.Move(Source.fullName, branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo & "\" & Filename)
                            Else
                                File.Copy(Source.fullName, branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo & "\" & Filename)
                            End If

                            ' Register document move in DocuMoverHistory table
                            Dim clientNum As String = String.Empty
                            ' Runs once per filed document against the target branch, so it also
                            ' refreshes companyOptions, dataPaths, _clientId and possibly
                            ' _docsInCloud. A missing license shows its message and skips the
                            ' history row and upload, after the file is already filed.
                            If GetLicenseInfo(branch.Path) Then
                                clientNum = _clientNo
                            End If

                            If Not clientNum = String.Empty Then
                                Dim ccPlugin As New ccData
                                ccPlugin.InsertIntoDocuMoverHistory(String.Empty,
                                                                        Me.uxSourceImportPath.Text,
                                                                        clientNum,
                                                                        fileNo,
                                                                        Filename,
                                                                        _creds.userName)
                                ' A null AreDocsInCloud compares as not True, so no upload
                                ' happens.
                                Dim firm As welteTix.ccLink.tblClient = Nothing
                                Using linkClient As New welteTix.ccLink.TelteNexClient
                                    firm = linkClient.GetClientByClientNo(clientNum)
                                End Using
                                If firm IsNot Nothing Then
                                    If firm.AreDocsInCloud = True Then
                                        '   ** Upload to cloud **
                                        UploadDocumentToCloud(clientNum, fileNo, branch.Path & "DATA\ARCHIVE DOCUMENTS\" & fileNo & "\" & Filename, branch.Path & "DATA\")
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' The source reload uses loadOnly True, so no scanned-document check runs.
        LoadSourceDocuments(True)
        LoadTargetDocuments()
    End Sub

    ''' <summary>
    ''' Credentials are read from dataPath, the branch DATA folder. If either looked-up id is 0,
    ''' nothing is uploaded and no message appears; errors are shown but not passed on, so the
    ''' caller carries on either way.
    ''' </summary>
    Private Sub UploadDocumentToCloud(ByVal clientNo As String, ByVal fileNo As String, ByVal docName As String, ByVal dataPath As String)
        Try
            Dim creds As welteTix.Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(dataPath)
            Dim clientId As Integer = 0
            Dim CCMasterId As Long = 0
            Using linkClient As New welteTix.ccLink.TelteNexClient
                clientId = linkClient.GetClientIDByClientNo(clientNo)
                CCMasterId = linkClient.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo)
            End Using

            If Not clientId = 0 AndAlso Not CCMasterId = 0 Then
                Using docUpload As New welteTix.RadForm1
                    docUpload.creds = creds
                    docUpload.uploadDocumentFullName = docName
                    docUpload.ccMasterId = CCMasterId
                    docUpload.clientId = clientId
                    docUpload.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens one non-modal viewer per selected source row, with email disabled.
    ''' </summary>
    Private Sub uxOpenDocument_Click(sender As Object, e As EventArgs)
        For Each row As GridViewRowInfo In uxDocumentsSourceGridView.SelectedRows
            Dim Doc As Documents = TryCast(row.DataBoundItem, Documents)

            Dim docViewer As New DocumentViewer(String.Empty, False, _clientNo, dataPaths.DatabasesPath, Doc, branchCurrent.name, Nothing)
            docViewer.DocEmail.Enabled = False
            docViewer.Show(Me)
            docViewer.DocEmail.Enabled = False

        Next
    End Sub


    ''' <summary>
    ''' Starts editing the first cell of the current row; the rename then runs through
    ''' CellValidating and CellEndEdit.
    ''' </summary>
    Private Sub uxRenameDocument_Click(sender As Object, e As EventArgs)
        If Me.uxDocumentsSourceGridView.CurrentRow IsNot Nothing Then
            uxDocumentsSourceGridView.CurrentRow.Cells(0).BeginEdit()
        End If
    End Sub

    Private Sub uxDeleteDocument_Click(sender As Object, e As EventArgs)

        ' When exactly one row is selected, the prompt names the current row's document.
        If uxDocumentsSourceGridView.SelectedRows.Count = 1 Then
            Dim deleteDoc As Documents = CType(uxDocumentsSourceGridView.CurrentRow.DataBoundItem, Documents)
            If (MessageBox.Show(Me, "Delete " & deleteDoc.name & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then
                Return
            End If
        Else
            If (MessageBox.Show(Me, "Delete Selected Documents?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then
                Return
            End If
        End If

        ' Rows are collected first and removed afterwards, because removing bound items while
        ' walking SelectedRows would change the rows being walked. Only files that still exist are
        ' deleted and removed.
        Dim pendingDelete As New List(Of Documents)
        ' ** Get list first **
        For Each row As GridViewRowInfo In uxDocumentsSourceGridView.SelectedRows
            Dim Doc As Documents = CType(row.DataBoundItem, Documents)
            If File.Exists(Doc.fullName) Then
                File.Delete(Doc.fullName)
                pendingDelete.Add(Doc)
            End If
        Next
        For Each item In pendingDelete
            _sourceDocs.Remove(item)
        Next
        '  ** Now refresh list **
        LoadSourceDocuments(True)
    End Sub

    Private Sub uxDocumentsSourceGridView_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uxDocumentsSourceGridView.ContextMenuOpening
        ' Header menus are trimmed by item text; "Conditional Formatting" also hides the item
        ' right after it. Any other element gets the Open, Rename, Delete menu instead.
        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then
            For i As Integer = 0 To e.ContextMenu.Items.Count - 1
                Dim text As String = e.ContextMenu.Items(i).Text
                Select Case text
                    Case "Conditional Formatting"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                        e.ContextMenu.Items(i + 1).Visibility = ElementVisibility.Collapsed
                    Case "Column Chooser"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                    Case "Hide Column"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                    Case "Pinned state"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextDocs.DropDown
        End If
    End Sub
    Private Sub uxDocumentsTargetGridView_ContextMenuOpening(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uxDocumentsTargetGridView.ContextMenuOpening
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Enables Move only when the file number exists as a CCMASTER record in the selected branch's
    ''' DATA folder. The lookup uses the upper-cased trimmed text, the folder the trimmed text; an
    ''' empty box disables Move at once.
    ''' </summary>
    Private Sub uxBranchRecentFilesDropDown_TextChanged(sender As Object, e As EventArgs) Handles uxBranchRecentFilesDropDown.TextChanged
        Dim search As String = Me.uxBranchRecentFilesDropDown.Text.ToUpper.Trim
        If search = String.Empty Then
            Me.uxMoveButton.Enabled = False
            Return
        End If
        _targetPath = branchCurrent.Path & "DATA\ARCHIVE DOCUMENTS\" & Me.uxBranchRecentFilesDropDown.Text.Trim
        Dim dbRoutines As New DbRoutines
        ' The codebase is initialised for that DATA folder before the record lookup reads through
        ' it.
        dbRoutines.InitializeCodebase(CStr(uxBranchTargetDropDown.SelectedValue & "DATA\"))

        Dim cc As New welteTix.CcMasterDAL(CStr(uxBranchTargetDropDown.SelectedValue & "DATA\"), dbRoutines)
        Dim oldFile As welteTix.ccLink.CCMASTER = cc.GetRecord(search)
        If oldFile Is Nothing Then
            Me.uxMoveButton.Enabled = False
            Return
        End If
        Me.uxMoveButton.Enabled = True

    End Sub
    Private Sub uxRefreshSource_Click(sender As Object, e As EventArgs) Handles uxRefreshSource.Click
        ' Same double load as Load, so the scanned-document check runs before the final listing.
        LoadSourceDocuments(False)
        LoadSourceDocuments(True)
    End Sub

    Private Sub uxHistory_Click(sender As Object, e As EventArgs) Handles uxHistory.Click
        ' Passes the current client id, which stays 0 until a client lookup succeeds.
        Using history As New ViewHistory
            history.clientId = Me._clientId
            history.ShowDialog()
        End Using
    End Sub
    Private Sub uxCopyButton_Click(sender As Object, e As EventArgs) Handles uxCopyButton.Click
        ' Files documents like Move, but the source files stay in the import folder.
        MoveSelectedDocuments(False)
    End Sub
    Private Sub uxBranchTargetDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxBranchTargetDropDown.SelectedIndexChanged

    End Sub
End Class
