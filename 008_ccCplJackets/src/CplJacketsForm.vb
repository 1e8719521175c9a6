' Lets a user look up file records by file number and open each chosen file in its own browser
' tab. On load the form reads user settings and the current branch, builds the data path and link
' credentials, and reads the company number from the license file. It then authenticates and
' validates those credentials, which decides whether the search controls are enabled. Searching
' binds matching master records to the grid. Moving between rows builds an HTML summary from the
' master record and its property record, and double-clicking or pressing a row's button adds a
' page holding a WebBrowserControl. Chromium is initialized on load if needed and shut down when
' the form closes.
Imports System.ComponentModel
Imports System.IO
Imports File = System.IO.File
Imports System.Text.RegularExpressions
Imports welteTix
Imports welteTix.Classes
Imports welteTix.ccLink
Imports welteTix.Models
Imports welteTix.Models.Credentials
Imports dalreZa
Imports SKCLNET
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports CefSharp
Public Class CplJacketsForm

#Region "Private Declarations"

    ''' <summary>
    ''' User settings read on load; MRUCompany picks the branch.
    ''' </summary>
    Public personalOptions As dalreZa.TelteNex = Nothing
    ''' <summary>
    ''' Set once in Main_Load. It supplies the path, the login and the recent file numbers, and
    ''' later methods read it without a null check, so Main_Load must run first.
    ''' </summary>
    Private branchCurrent As dalreZa.Branches.Branch = Nothing
    ''' <summary>
    ''' Built as the branch path plus "DATA\", so a path "P\" gives "P\DATA\". The branch path must
    ''' therefore end with a separator. The value is passed to every DAL call and to each browser
    ''' control.
    ''' </summary>
    Private dataPath As String = String.Empty
    ''' <summary>
    ''' Digits only, taken from the license serial text; stays empty if the license file can't be
    ''' read.
    ''' </summary>
    Private companyNo As String = String.Empty
    Private companyFull As String = String.Empty
    ''' <summary>
    ''' Filled from the client lookup at the end of GetLicenseInfo.
    ''' </summary>
    Private clientId As Integer = 0
    ''' <summary>
    ''' Login passed to authentication and to every WebBrowserControl; filled from the branch in
    ''' Main_Load.
    ''' </summary>
    Private creds As Models.Credentials.LinkCredentials = New Models.Credentials.LinkCredentials

    Private helperMethods As HelperFunctions = New HelperFunctions
    Private dbEngine As DbRoutines = New DbRoutines
    ''' <summary>
    ''' Status panel colour captured on load so it can be restored after errors turn it red.
    ''' </summary>
    Private _foreColor As Color = Nothing
    ''' <summary>
    ''' Holds the font last created for each tab item, so that replacing it can dispose the previous
    ''' one.
    ''' </summary>
    Private ReadOnly _pageItemFonts As New Dictionary(Of Telerik.WinControls.UI.RadPageViewPage, Font)

#End Region

#Region "Form Methods"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Used here only to decrypt the stored branch password.
        Dim ccd As New welteTix.ccData

        Me.Text = "Services Gateway - CPL & Jackets"
        uxCredentialsButton.Visibility = ElementVisibility.Collapsed
        ' Makes the popup list use the same font as the edit box.
        RadDropDownList1.ListElement.Font = RadDropDownList1.Font

        'Get personal (user) settings
        personalOptions = dalreZa.TelteNex.GetSettings

        'Hide the filno textbox button
        RadButton1.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed

        ' Now, get the path of the branchCurrent code.
        branchCurrent = dalreZa.Branches.GetCurrentByName(personalOptions.MRUCompany)

        ' When no branch matches the MRU company name, the first configured branch is used.
        If branchCurrent Is Nothing Then
            Dim branches As dalreZa.Branches = dalreZa.Branches.GetSettings
            branchCurrent = branches.Branches(0)
        End If
        dataPath = branchCurrent.Path & "DATA\"
        creds.userName = branchCurrent.BrariZaUser
        ' The stored password is passed to Decrypt along with the user name, and the result
        ' becomes the login password.
        creds.userPassword = ccd.Decrypt(branchCurrent.BrariZaPassword, branchCurrent.BrariZaUser)
        ' Must run before any browser page opens, because it sets companyNo and companyFull, which
        ' StartWebServices passes on. The credentials button also uses companyNo.
        GetLicenseInfo($"{branchCurrent.Path}COMPANY.LF")
        ' Captured before either failure branch below sets the colour to red.
        _foreColor = uxMessagesStatusPanel.ForeColor
        uxMessagesStatusPanel.Text = String.Empty
        uxUserNameLabel.Text = String.Empty
        ' ValidateRequirements runs only when authentication does not report Failure. Either
        ' failure disables the grid, drop-down, search button and page view. Only full success
        ' enables them.
        If welteTix.Classes.Credentials.AuthenticateLinkUser(creds).Result = Models.Credentials.Result.Failure Then
            uxMessagesStatusPanel.ForeColor = Color.Red
            uxFilesGridView.Enabled = False
            RadDropDownList1.Enabled = False
            RadButton1.Enabled = False
            uxFilePageView.Enabled = False
        Else
            If ValidateRequirements() = False Then
                uxMessagesStatusPanel.ForeColor = Color.Red
                uxFilesGridView.Enabled = False
                RadDropDownList1.Enabled = False
                RadButton1.Enabled = False
                uxFilePageView.Enabled = False
            Else
                uxMessagesStatusPanel.ForeColor = _foreColor
                uxFilesGridView.Enabled = True
                RadDropDownList1.Enabled = True
                RadButton1.Enabled = True
                uxFilePageView.Enabled = True
            End If
        End If
        ' The ten recent-file slots are added in order 1 to 10. Empty slots are skipped, so the
        ' list has no blank entries.
        If branchCurrent.Files.LastFile_1 <> String.Empty Then
            Dim newItem1 As Telerik.WinControls.UI.RadListDataItem = New RadListDataItem
            newItem1.Text = branchCurrent.Files.LastFile_1
            RadDropDownList1.Items.Add(newItem1)
        End If
        If branchCurrent.Files.LastFile_2 <> String.Empty Then
            Dim newItem2 As RadListDataItem = New RadListDataItem
            newItem2.Text = branchCurrent.Files.LastFile_2
            RadDropDownList1.Items.Add(newItem2)
        End If
        If branchCurrent.Files.LastFile_3 <> String.Empty Then
            Dim newItem3 As RadListDataItem = New RadListDataItem
            newItem3.Text = branchCurrent.Files.LastFile_3
            RadDropDownList1.Items.Add(newItem3)
        End If
        If branchCurrent.Files.LastFile_4 <> String.Empty Then
            Dim newItem4 As RadListDataItem = New RadListDataItem
            newItem4.Text = branchCurrent.Files.LastFile_4
            RadDropDownList1.Items.Add(newItem4)
        End If
        If branchCurrent.Files.LastFile_5 <> String.Empty Then
            Dim newItem5 As RadListDataItem = New RadListDataItem
            newItem5.Text = branchCurrent.Files.LastFile_5
            RadDropDownList1.Items.Add(newItem5)
        End If
        If branchCurrent.Files.LastFile_6 <> String.Empty Then
            Dim newItem6 As RadListDataItem = New RadListDataItem
            newItem6.Text = branchCurrent.Files.LastFile_6
            RadDropDownList1.Items.Add(newItem6)
        End If
        If branchCurrent.Files.LastFile_7 <> String.Empty Then
            Dim newItem7 As RadListDataItem = New RadListDataItem
            newItem7.Text = branchCurrent.Files.LastFile_7
            RadDropDownList1.Items.Add(newItem7)
        End If
        If branchCurrent.Files.LastFile_8 <> String.Empty Then
            Dim newItem8 As RadListDataItem = New RadListDataItem
            newItem8.Text = branchCurrent.Files.LastFile_8
            RadDropDownList1.Items.Add(newItem8)
        End If
        If branchCurrent.Files.LastFile_9 <> String.Empty Then
            Dim newItem9 As RadListDataItem = New RadListDataItem
            newItem9.Text = branchCurrent.Files.LastFile_9
            RadDropDownList1.Items.Add(newItem9)
        End If
        If branchCurrent.Files.LastFile_10 <> String.Empty Then
            Dim newItem10 As RadListDataItem = New RadListDataItem
            newItem10.Text = branchCurrent.Files.LastFile_10
            RadDropDownList1.Items.Add(newItem10)
        End If
        ' Chromium may be initialized only once per process, so it is skipped if another form
        ' already did it.
        If Not Cef.IsInitialized Then
            Cef.Initialize(New CefSharp.WinForms.CefSettings())
        End If

        ' Puts the most recent file number in the box and searches at once. If that slot is empty,
        ' SearchFiles does nothing.
        RadDropDownList1.Text = branchCurrent.Files.LastFile_1
        RadButton1.PerformClick()
    End Sub
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        SearchFiles()
    End Sub
    ''' <summary>
    ''' Loads the master records that match the typed text through GetRecordPartial, binds them to
    ''' the grid and moves focus. Text that is blank after trimming causes no search at all.
    ''' </summary>
    Private Sub SearchFiles()
        If RadDropDownList1.Text.Trim <> String.Empty Then
            Dim fileRecords As List(Of CCMASTER) = New List(Of CCMASTER)
            Dim message As String = String.Empty

            Try
                ' The codebase must be initialized on the data path before the DAL is used. Return
                ' on failure still runs Finally, which shows the message and binds the empty list.
                If dbEngine.InitializeCodebase(dataPath) = False Then
                    message = "Codebase initialization failed..."
                    Return
                End If
                fileRecords = New CcMasterDAL(dataPath, dbEngine).GetRecordPartial(RadDropDownList1.Text.Trim)
            Catch ex As Exception
                ' Rethrown to the caller; only the KeyPress handler catches it and shows the
                ' message. Finally still rebinds the grid first.
                Throw

            Finally
                If message <> String.Empty Then
                    MessageBox.Show(message)
                End If
                ' Clearing the source first makes the grid drop the old binding before the new
                ' list is attached.
                uxFilesGridView.DataSource = Nothing
                uxFilesGridView.DataSource = fileRecords
                helperMethods.ResizeGridColumns(uxFilesGridView)

                ' An empty result sends focus back to the drop-down for retyping. Any other
                ' result, including Nothing, focuses the grid.
                If fileRecords IsNot Nothing AndAlso fileRecords.Count = 0 Then
                    RadDropDownList1.Focus()
                Else
                    uxFilesGridView.Focus()
                End If
            End Try
        End If
    End Sub
    Private Sub RadDropDownList1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadDropDownList1.KeyPress
        ' Enter searches only while the file info label has text, that is, after a row summary has
        ' been shown.
        If e.KeyChar = ChrW(Keys.Return) Then
            If uxFileInfoLabel.Text.Trim <> String.Empty Then
                Try
                    SearchFiles()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        ElseIf Char.IsLower(e.KeyChar) Then
            ' Lower-case letters are replaced by their upper-case form, and the keystroke is
            ' marked handled so the original letter is dropped. Typing "a" inserts "A".
            RadDropDownList1.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Picking a recent file from the list searches immediately.
    ''' </summary>
    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        If RadDropDownList1.SelectedItem IsNot Nothing Then
            SearchFiles()
        End If
    End Sub
    ''' <summary>
    ''' Builds HTML for the info label from the current row's CCMASTER and its property record. The
    ''' parts go in this order: number and track name, buyers, sellers, underwriter, address,
    ''' closing date, sales price and loan amount. A part with no data is left out.
    ''' </summary>
    Private Sub UpdateFileInfoLabel()
        Dim message As String = String.Empty

        uxFileInfoLabel.Text = String.Empty
        If uxFilesGridView.CurrentRow IsNot Nothing Then
            If uxFilesGridView.CurrentRow Is Nothing Then
                uxFileInfoLabel.Text = "<html><span style=""color:#040203;font-size:9pt;""><strong>Not on file</strong></span></html>"

            Else
                Dim labelText As String = "<html><span style=""color:#040203;font-size:9pt;""><strong>"
                ' DirectCast requires the bound item to be a CCMASTER.
                Dim fileRecord = DirectCast(uxFilesGridView.CurrentRow.DataBoundItem, CCMASTER)

                Try
                    With fileRecord
                        ' Copying FILENO into the drop-down keeps the box in step with the grid.
                        ' The property lookup below also reads its file number from this box.
                        RadDropDownList1.Text = .FILENO
                        If .FILENO IsNot Nothing Then
                            labelText &= .FILENO
                            If .TRACKNAME <> String.Empty Then
                                labelText &= $" - {.TRACKNAME}"
                            End If
                            labelText &= "</strong></span><br>"
                        End If
                        If .BNAMES IsNot Nothing Then
                            If .BNAMES <> String.Empty Then
                                labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Buyers: </strong>{.BNAMES}</span><br>"
                            End If
                        End If
                        If .SNAMES IsNot Nothing Then
                            If .SNAMES <> String.Empty Then
                                labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Sellers: </strong>{.SNAMES}</span><br>"
                            End If
                        End If
                        Dim uwDisplay As String = String.Empty
                        ' Each underwriter part is added only if the part before it is present.
                        ' Code A, use B and area C give "A - B - C", but an empty use drops the
                        ' area even when the area is set.
                        If .UWCODE IsNot Nothing AndAlso .UWCODE <> String.Empty Then
                            uwDisplay = .UWCODE
                            If .UWSTUSE IsNot Nothing AndAlso .UWSTUSE <> String.Empty Then
                                uwDisplay &= $" - {.UWSTUSE}"
                                If .UWAREA IsNot Nothing AndAlso .UWAREA <> String.Empty Then
                                    uwDisplay &= $" - {.UWAREA}"
                                End If
                            End If
                            If uwDisplay <> String.Empty Then
                                labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Underwriter: </strong>{uwDisplay}</span><br>"
                            End If
                        End If
                    End With

                Catch ex As Exception
                End Try

                ' Any error in the block above is swallowed, and the label keeps whatever was
                ' built up to that point.
                Try
                    If dbEngine.InitializeCodebase(dataPath) = False Then
                        message = "Codebase initialization failed..."
                        Return
                    End If

                    ' Looked up by the file number now in the drop-down. A Nothing result simply
                    ' leaves out the address line.
                    Dim fileProperty As [PROPERTY] = New PropertyDAL(dataPath, dbEngine).GetRecord(RadDropDownList1.Text, 1)

                    If fileProperty IsNot Nothing Then
                        Dim propertyAddress As String = String.Empty

                        ' Separators are added only when the text before them is non-empty. Street
                        ' S, city C, state T and zip Z give "S, C, T  Z", and a missing street
                        ' gives "C, T  Z".
                        If fileProperty.PROPSTREET <> String.Empty Then propertyAddress &= fileProperty.PROPSTREET
                        If fileProperty.PROPCITY <> String.Empty Then
                            If propertyAddress <> String.Empty Then propertyAddress &= ", "
                            propertyAddress &= fileProperty.PROPCITY
                        End If
                        If fileProperty.PROPSTATE <> String.Empty Then
                            If propertyAddress <> String.Empty Then propertyAddress &= ", "
                            propertyAddress &= fileProperty.PROPSTATE
                        End If
                        If fileProperty.PROPZIP <> String.Empty Then
                            If propertyAddress <> String.Empty Then propertyAddress &= "  "
                            propertyAddress &= fileProperty.PROPZIP
                        End If
                        If propertyAddress <> String.Empty Then
                            labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Property: </strong>{propertyAddress}</span><br>"
                        End If
                    End If
                    With fileRecord

                        If .CLOSEDATE IsNot Nothing Then
                            labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Closing Date: </strong>{.CLOSEDATE}</span><br>"
                        End If
                        ' A zero amount converts to False, so it is left out. Other amounts are
                        ' shown as currency with two decimals in the current culture.
                        If CBool(.SALESPRICE) Then
                            labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Sales Price: </strong>{CDbl(.SALESPRICE).ToString("C2")}</span><br>"
                        End If
                        If CBool(.LOANAMOUNT) Then
                            labelText &= $"<span style=""color:#040203;font-size:8pt;""><strong>Loan Amount: </strong>{CDbl(.LOANAMOUNT).ToString("C2")}</span><br>"
                        End If
                    End With

                Catch
                    Throw
                Finally
                    ' Runs even after the early Return or an exception, so the label always gets
                    ' closed markup and any codebase message is still shown.
                    labelText &= "</html>"
                    uxFileInfoLabel.Text = labelText
                    If message <> String.Empty Then
                        MessageBox.Show(message)
                    End If
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the user name or the password is blank; the password is checked only
    ''' after a user name is present. It resets the status colour and shows the user label whenever
    ''' a name exists.
    ''' </summary>
    Private Function ValidateRequirements() As Boolean
        ValidateRequirements = True
        uxMessagesStatusPanel.ForeColor = _foreColor
        If creds.userName = String.Empty Then
            uxMessagesStatusPanel.Text = "User Name can not be blank."
            ValidateRequirements = False
        Else
            uxUserNameLabel.Text = "User: " & creds.userName
            If creds.userPassword = String.Empty Then
                uxMessagesStatusPanel.Text = "Password can not be blank."
                ValidateRequirements = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Hidden on load. It runs the credentials change for the company and data path, then repeats
    ''' the load-time authentication and validation to set the controls.
    ''' </summary>
    Private Sub uxCredentialsButton_Click(sender As Object, e As EventArgs) Handles uxCredentialsButton.Click
        welteTix.Classes.Credentials.ChangeCredentials(companyNo, dataPath)
        Dim uv As New Models.Credentials.UserValidationResponse
        If welteTix.Classes.Credentials.AuthenticateLinkUser(creds).Result = Models.Credentials.Result.Failure Then
            uxMessagesStatusPanel.ForeColor = Color.Red
            uxFilesGridView.Enabled = False
            RadDropDownList1.Enabled = False
            RadButton1.Enabled = False
            uxFilePageView.Enabled = False
        Else
            If ValidateRequirements() = False Then
                uxMessagesStatusPanel.ForeColor = Color.Red
                uxFilesGridView.Enabled = False
                RadDropDownList1.Enabled = False
                RadButton1.Enabled = False
                uxFilePageView.Enabled = False
                Return
            End If
            uxMessagesStatusPanel.ForeColor = _foreColor
            uxFilesGridView.Enabled = True
            RadDropDownList1.Enabled = True
            RadButton1.Enabled = True
            uxFilePageView.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Column 0 shows the file number in bold with the track name below it; rows without a CCMASTER
    ''' show "(File Not Found)". Other columns are treated as button cells and centre their image.
    ''' </summary>
    Private Sub uxFilesGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFilesGridView.CellFormatting
        If e.ColumnIndex = 0 Then
            Dim fileNo As String = "(File Not Found)"
            Dim trackName As String = String.Empty
            Dim currentFile As CCMASTER = TryCast(e.Row.DataBoundItem, CCMASTER)

            If currentFile IsNot Nothing Then
                With currentFile
                    fileNo = .FILENO
                    trackName = .TRACKNAME
                End With
            End If
            e.CellElement.Text = "<html><span><strong>" & fileNo & "</strong></span><br><span>" & trackName & "</span></html>"

        Else
            Dim bElement As Telerik.WinControls.UI.RadButtonElement = TryCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement)

            bElement.ImageAlignment = ContentAlignment.MiddleCenter
        End If

        ' For command cells whose button has an image, the fill and border are hidden so only the
        ' image is drawn.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim cce As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
            If cce IsNot Nothing Then
                If CType(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    cce.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    cce.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the first column opens a page, using that cell's value as the file number.
    ''' </summary>
    Private Sub uxFilesGridView_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxFilesGridView.CellDoubleClick
        If e.Row Is Nothing = False Then
            If e.ColumnIndex = 0 Then
                StartWebServices(CStr(e.Row.Cells(0).Value))

            End If
        End If
    End Sub
    Private Sub uxFilesGridView_CurrentRowChanged(sender As Object, e As CurrentRowChangedEventArgs) Handles uxFilesGridView.CurrentRowChanged
        uxFileInfoLabel.Text = String.Empty
        If e.CurrentRow IsNot Nothing Then
            UpdateFileInfoLabel()
        End If
    End Sub
    ''' <summary>
    ''' Adds a new page for each call, even when the same file number is already open. Page and
    ''' control names are the file number plus "_FilePage" and "_WebBrowser".
    ''' </summary>
    Private Sub StartWebServices(fileNo As String)
        Dim filePage As New Telerik.WinControls.UI.RadPageViewPage()

        filePage.Name = fileNo & "_FilePage"
        filePage.Text = fileNo
        filePage.TextAlignment = ContentAlignment.MiddleLeft

        Dim webBrowserControl As WebBrowserControl = New WebBrowserControl(companyNo, dataPath, True, fileNo, creds, companyFull)
        webBrowserControl.Name = fileNo & "_WebBrowser"
        webBrowserControl.Dock = DockStyle.Fill
        webBrowserControl.SendToBack()

        filePage.Controls.Add(webBrowserControl)
        uxFilePageView.Pages.Add(filePage)
        ' The new page is selected explicitly only when it isn't the only page.
        If uxFilePageView.Pages.Count <> 1 Then
            uxFilePageView.SelectedPage = filePage
        End If
    End Sub
    Private Sub uxFilesGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxFilesGridView.CommandCellClick
        If e.Row Is Nothing = False Then
            StartWebServices(CStr(e.Row.Cells(0).Value))
        End If
    End Sub
    ''' <summary>
    ''' Bolds the tab about to be selected and sets all others to regular, matching by page Name.
    ''' Pages with an empty name are left alone. Each new font replaces the stored one, and the
    ''' previous font is disposed.
    ''' </summary>
    Private Sub uxFilePageView_SelectedPageChanging(sender As Object, e As RadPageViewCancelEventArgs) Handles uxFilePageView.SelectedPageChanging
        Dim i As Integer = -1

        For Each apppage As Telerik.WinControls.UI.RadPageViewPage In uxFilePageView.Pages
            i += 1
            If apppage.Name <> String.Empty Then
                Dim oldFont As Font = Nothing
                _pageItemFonts.TryGetValue(apppage, oldFont)
                If apppage.Name = e.Page.Name Then
                    apppage.Item.Font = New Font(apppage.Font, FontStyle.Bold)
                Else
                    apppage.Item.Font = New Font(apppage.Font, FontStyle.Regular)
                End If
                _pageItemFonts(apppage) = apppage.Item.Font
                If oldFont IsNot Nothing Then oldFont.Dispose()
            End If
        Next
    End Sub
    Private WithEvents _LoadPageThread As BackgroundWorker

    Private Sub _LoadPageThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _LoadPageThread.DoWork
    End Sub

    Private Sub _LoadPageThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _LoadPageThread.RunWorkerCompleted

    End Sub
    Private Sub uxFilesGridView_Click(sender As Object, e As EventArgs) Handles uxFilesGridView.Click

    End Sub
    ''' <summary>
    ''' The same hint is shown for every cell.
    ''' </summary>
    Private Sub uxFilesGridView_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxFilesGridView.ToolTipTextNeeded
        e.ToolTipText = "Double-Click row or click the button to launch the website."
    End Sub
    ''' <summary>
    ''' Pages.Add appends, so the last strip item belongs to the new page. It gets a single border
    ''' in the content area's border colour, which requires the view element to be a strip element.
    ''' </summary>
    Private Sub uxFilePageView_PageAdded(sender As Object, e As RadPageViewEventArgs) Handles uxFilePageView.PageAdded
        CType(uxFilePageView.ViewElement.Items(uxFilePageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).DrawBorder = True
        CType(uxFilePageView.ViewElement.Items(uxFilePageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).BorderColor = TryCast(uxFilePageView.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).ContentArea.BorderColor
        CType(uxFilePageView.ViewElement.Items(uxFilePageView.Pages.Count - 1), Telerik.WinControls.UI.LightVisualElement).BorderBoxStyle = BorderBoxStyle.SingleBorder
    End Sub
    ''' <summary>
    ''' Reads companyNo and companyFull from the branch's license file, then looks up clientId. It
    ''' returns False if the file is missing or can't be opened. Under On Error Resume Next any
    ''' other failing statement is skipped and execution carries on.
    ''' </summary>
    Private Function GetLicenseInfo(fileName As String) As Boolean
        ' Use this function to Open the Company License
        ' file (company.LF) and read in the company number
        ' so that the program exe may be launched if the 
        ' proper file embedded in the EXE is found.
        On Error Resume Next

        companyNo = String.Empty
        companyFull = String.Empty
        If Not File.Exists($"{branchCurrent.Path}COMPANY.LF") Then
            MessageBox.Show($"License file not found...{vbCrLf}{branchCurrent.Path}")
            Return False
        End If

        ' Open flags, type, password and algorithm settings are all assigned before LFName, and
        ' LFHandle is tested right after LFName is set; zero means the open failed.
        Dim k1 As New SKCLNET.LFile
        With k1
            .LFOpenFlags = SKLFOPENFLAGS.OF_READ
            .LFType = SKLFTYPES.LFTYPE_DISK
            .LFPassword = "LICENSE_FILE_PASSWORD"
            .CPAlgorithm = 65536
            .CPTolerance = 20
            .LFName = fileName    ' "COMPANY.LF"
            If .LFHandle = 0 Then
                MessageBox.Show($"Could not open license file.{vbCrLf}{vbCrLf}{fileName}")
                Return False
            End If
            ' Keeps only the digits of the serial text, so "AB-12 34" becomes "1234".
            companyNo = Regex.Replace(.SerialText.Trim.ToString, "[^0-9]", "")
            companyFull = .RegCompany
            .LFClose()
        End With

        ' The client is disposed as soon as the client ID has been fetched.
        Using client As ccLink.TelteNexClient = New ccLink.TelteNexClient
            clientId = client.GetClientIDByClientNo(companyNo)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Shuts Chromium down for the process; CefSharp cannot be initialized again in the same
    ''' process afterwards.
    ''' </summary>
    Private Sub CplJacketsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Cef.ShutdownWithoutChecks()
    End Sub

#End Region

End Class
