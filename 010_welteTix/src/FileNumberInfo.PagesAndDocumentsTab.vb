' Handles the tab pages of the file form. Most pages load their data only the first time they are
' selected, and each page's Tag serves as its loaded flag. The gateway page reloads on every
' selection. The policy page fills lookup dropdowns, then reads the commitment, lender, owner and
' endorsement records for _fileNo into the entTi* and entEndorsement fields. The document buttons
' copy picked files into the file's archive folder, upload them when _docsInCloud is set, and
' finish by calling LoadDocuments so the grid matches the folder.
#Region " Imports "
Imports welteTix.SharedFunctions
Imports System.Diagnostics.CodeAnalysis
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
#End Region

Partial Public Class FileNumberInfo
    Inherits RadForm


#Region "Page view "
    ''' <summary>
    ''' Runs before the new page is shown and walks every page: the target page's tab is set bold
    ''' and the others regular, and a new Font is made for each page on each change. Pages with an
    ''' empty Name are skipped entirely, so their font is never reset.
    ''' </summary>
    Private Sub uxMainFilePageView_SelectedPageChanging(ByVal sender As Object, ByVal e As RadPageViewCancelEventArgs) Handles uxMainFilePageView.SelectedPageChanging
        'Return active page to normal and change bold only to clecked pages 
        For Each page As RadPageViewPage In uxMainFilePageView.Pages
            If page.Name <> String.Empty Then
                If page.Name = e.Page.Name Then
                    Dim fontbold As Font = New Font(page.Font, FontStyle.Bold)
                    page.Item.Font = fontbold
                    ' The flag is set to True before the loader runs, so an exception inside a
                    ' loader still leaves the page marked as loaded, and later selections will not
                    ' retry it.
                    If page.Tag = False Then  'Not loaded
                        page.Tag = True
                        Select Case page.Name
                            Case "uxTrackCritPageViewPage"
                                LoadTrackingGrid()
                                LoadRequiredItemsGrid()
                            Case "uxDocumentsPageViewPage"
                                uxDocsGrid.EnableSorting = True
                                uxEmailsGrid.EnableSorting = True
                                LoadDocuments()
                            Case "uxGatewayPageViewPage"
                                page.Tag = False  'This is to reload gateway items everytime we refresh
                                LoadGatewayItems()
                            Case "uxNotificationsPageViewPage"
                                ' Requests the file's notifications with _clientId and _ccMasterId
                                ' in the query string and deserializes the reply. Because the Tag
                                ' stays True, this request runs only on the first selection of the
                                ' page.
                                Dim response As NotificationResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of NotificationResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Notifications/GetFileNotifications?ClientID=" & _clientId & "&ccMasterid=" & _ccMasterId, ""))
                                ' The tab's visibility follows showNotification, so a reply with
                                ' showNotification False collapses the tab even though the page
                                ' was just selected.
                                If response.showNotification Then
                                    uxNotificationsPageViewPage.Item.Visibility = ElementVisibility.Visible
                                    If response.notifications IsNot Nothing Then
                                        ' Suspending updates lets all the inserts render in one
                                        ' pass when ResumeUpdate runs.
                                        rcFileNotifications.SuspendUpdate()
                                        For Each x In response.notifications
                                            Dim textMessage = New ChatTextMessage(x.Message, New Author(Nothing, x.Title), x.CreatedDatetime)
                                            Dim item As BaseChatDataItem = rcFileNotifications.ChatElement.ChatFactory.CreateDataItem(textMessage)
                                            ' Each message is inserted at index 0, so the list
                                            ' ends up reversed: notifications A, B, C in the
                                            ' response display as C, B, A.
                                            rcFileNotifications.ChatElement.MessagesViewElement.Items.Insert(0, item)
                                        Next
                                        rcFileNotifications.ResumeUpdate()
                                    End If
                                Else
                                    uxNotificationsPageViewPage.Item.Visibility = ElementVisibility.Collapsed
                                End If
                            Case "uxNotesPage"
                                LoadFileNotesGrid()
                            Case "uxPolicyInformationPage"
                                LoadPolicyInformationPage()
                        End Select

                    End If
                Else
                    Dim isBold As Font = New Font(page.Font, FontStyle.Regular)
                    page.Item.Font = isBold
                End If
            End If
        Next
    End Sub
#End Region

#Region "Policy Information Page"
    ''' <summary>
    ''' Fills the policy page's controls. The manner and instrument lookups are loaded first, then
    ''' the commitment, lender and owner records for _fileNo. Each date picker is cleared before it
    ''' is conditionally set, so a record without that date shows a blank picker rather than a
    ''' leftover value.
    ''' </summary>
    Private Sub LoadPolicyInformationPage()
        Dim mannerDal As MannerDAL = New MannerDAL(_dataPath, _dbEngine)
        Dim mannerList As List(Of Manner) = mannerDal.GetRecord()
        uxCommitmentTypeEstateDropdown.DataSource = mannerList
        uxCommitmentTypeEstateDropdown.DisplayMember = "manner"

        Dim recInstrumDal As RecInstrumDAL = New RecInstrumDAL(_dataPath, _dbEngine)
        Dim recInstrumList As List(Of RecInstrum) = recInstrumDal.GetRecord()
        uxLoanDocument1DropDown.DataSource = recInstrumList
        uxLoanDocument1DropDown.DisplayMember = "Instrument"
        ' ToList gives each of the other five dropdowns its own copy of the instrument list, so no
        ' two dropdowns are bound to the same list object. The first dropdown keeps the original
        ' list.
        uxLoanDocument2DropDown.DataSource = recInstrumList.ToList()
        uxLoanDocument2DropDown.DisplayMember = "Instrument"
        uxLoanDocument3DropDown.DataSource = recInstrumList.ToList()
        uxLoanDocument3DropDown.DisplayMember = "Instrument"
        uxOwnerDocument1DropDown.DataSource = recInstrumList.ToList()
        uxOwnerDocument1DropDown.DisplayMember = "Instrument"
        uxOwnerDocument2DropDown.DataSource = recInstrumList.ToList()
        uxOwnerDocument2DropDown.DisplayMember = "Instrument"
        uxOwnerDocument3DropDown.DataSource = recInstrumList.ToList()
        uxOwnerDocument3DropDown.DisplayMember = "Instrument"

        Dim tiCommitsDal As TiCommitsDAL = New TiCommitsDAL(_dataPath, _dbEngine)
        entTiCommit = tiCommitsDal.GetRecord(_fileNo)

        ' The shown value is the date as MM/dd/yyyy, a space, and then the ConvertIntegerToTime
        ' text. In the format string, "/" is replaced by the current culture's date separator. An
        ' empty time leaves a trailing space after the date.
        uxCommitmentEffectiveDate.SetToNullValue()
        If entTiCommit.EFFDATE.HasValue AndAlso entTiCommit.EFFDATE <> Nothing Then
            Dim effDate As String = entTiCommit.EFFDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiCommit.EFFTIME)
            uxCommitmentEffectiveDate.Value = effDate
        End If

        uxCommitmentIssuedDate.SetToNullValue()
        If entTiCommit.ISSUEDATE.HasValue AndAlso entTiCommit.ISSUEDATE <> Nothing Then
            Dim issueDate As String = entTiCommit.ISSUEDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiCommit.ISSUETIME)
            uxCommitmentIssuedDate.Value = issueDate
        End If

        uxCommitmentNumberTextBox.Text = entTiCommit.COMMITNO

        Dim tiLenderDal As TiLendersDAL = New TiLendersDAL(_dataPath, _dbEngine)
        entTiLender = tiLenderDal.GetRecord(_fileNo)
        ' The estate type is assigned as text after the dropdown is bound, so it shows whatever
        ' string the lender record holds, whether or not it matches an item in the manner list.
        uxCommitmentTypeEstateDropdown.Text = entTiLender.ESTATETYP

        uxLoanDocument1BookTextBox.Text = entTiLender.BOOKNO
        uxLoanDocument1Dated.SetToNullValue()
        If entTiLender.INSTRDATE.HasValue AndAlso entTiLender.INSTRDATE <> Nothing Then
            Dim instDate As String = entTiLender.INSTRDATE.Value.ToString("MM/dd/yyyy")
            uxLoanDocument1Dated.Value = instDate
        End If

        uxLoanDocument1DropDown.Text = entTiLender.INSTRNAME
        uxLoanDocument1PageTextBox.Text = entTiLender.PAGENO
        uxLoanDocument1RecordedDate.SetToNullValue()
        If entTiLender.RECDATE.HasValue AndAlso entTiLender.RECDATE <> Nothing Then
            Dim recDate As String = entTiLender.RECDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiLender.RECTIME)
            uxLoanDocument1RecordedDate.Value = recDate
        End If

        uxLoanDocument2BookTextBox.Text = entTiLender.BOOKNO2
        uxLoanDocument2Dated.SetToNullValue()
        If entTiLender.INSTRDATE2.HasValue AndAlso entTiLender.INSTRDATE2 <> Nothing Then
            Dim instDate As String = entTiLender.INSTRDATE2.Value.ToString("MM/dd/yyyy")
            uxLoanDocument2Dated.Value = instDate
        End If

        uxLoanDocument2DropDown.Text = entTiLender.INSTRNAME2
        ' Only documents 2 and 3 have an encumbrance amount; document 1 sets book, date,
        ' instrument, page and recorded date only.
        uxLoanDocument2EncumbranceMasked.Value = entTiLender.ENCUMAMT2
        uxLoanDocument2PageTextBox.Text = entTiLender.PAGENO2
        uxLoanDocument2RecordedDate.SetToNullValue()
        If entTiLender.RECDATE2.HasValue AndAlso entTiLender.RECDATE2 <> Nothing Then
            Dim recDate As String = entTiLender.RECDATE2.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiLender.RECTIME2)
            uxLoanDocument2RecordedDate.Value = recDate
        End If

        uxLoanDocument3BookTextBox.Text = entTiLender.BOOKNO3
        uxLoanDocument3Dated.SetToNullValue()
        If entTiLender.INSTRDATE3.HasValue AndAlso entTiLender.INSTRDATE3 <> Nothing Then
            Dim instDate As String = entTiLender.INSTRDATE3.Value.ToString("MM/dd/yyyy")
            uxLoanDocument3Dated.Value = instDate
        End If

        uxLoanDocument3DropDown.Text = entTiLender.INSTRNAME3
        uxLoanDocument3EncumbranceMasked.Value = entTiLender.ENCUMAMT3
        uxLoanDocument3PageTextBox.Text = entTiLender.PAGENO3
        uxLoanDocument3RecordedDate.SetToNullValue()
        If entTiLender.RECDATE3.HasValue AndAlso entTiLender.RECDATE3 <> Nothing Then
            Dim recDate As String = entTiLender.RECDATE3.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiLender.RECTIME3)
            uxLoanDocument3RecordedDate.Value = recDate
        End If

        uxLoanPolicyCoverageMasked.Value = entTiLender.COVERAGE

        uxLoanPolicyEffectiveDate.SetToNullValue()
        If entTiLender.EFFDATE.HasValue AndAlso entTiLender.EFFDATE <> Nothing Then
            Dim effDate As String = entTiLender.EFFDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiLender.EFFTIME)
            uxLoanPolicyEffectiveDate.Value = effDate
        End If

        uxLoanPolicyIssuedDate.SetToNullValue()
        If entTiLender.ISSUEDATE.HasValue AndAlso entTiLender.ISSUEDATE <> Nothing Then
            Dim issuedate As String = entTiLender.ISSUEDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiLender.ISSUETIME)
            uxLoanPolicyIssuedDate.Value = issuedate
        End If

        uxLoanPolicyNumberTextBox.Text = entTiLender.POLICYNO


        Dim tiOwnerDal As TiOwnersDAL = New TiOwnersDAL(_dataPath, _dbEngine)
        ' The owner block mirrors the lender block field for field and fills the Owner* controls
        ' from entTiOwner.
        entTiOwner = tiOwnerDal.GetRecord(_fileNo)


        uxOwnerDocument1BookTextBox.Text = entTiOwner.BOOKNO
        uxOwnerDocument1Dated.SetToNullValue()
        If entTiOwner.INSTRDATE.HasValue AndAlso entTiOwner.INSTRDATE <> Nothing Then
            Dim instDate As String = entTiOwner.INSTRDATE.Value.ToString("MM/dd/yyyy")
            uxOwnerDocument1Dated.Value = instDate
        End If

        uxOwnerDocument1DropDown.Text = entTiOwner.INSTRNAME
        uxOwnerDocument1PageTextBox.Text = entTiOwner.PAGENO
        uxOwnerDocument1RecordedDate.SetToNullValue()
        If entTiOwner.RECDATE.HasValue AndAlso entTiOwner.RECDATE <> Nothing Then
            Dim recDate As String = entTiOwner.RECDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiOwner.RECTIME)
            uxOwnerDocument1RecordedDate.Value = recDate
        End If

        uxOwnerDocument2BookTextBox.Text = entTiOwner.BOOKNO2
        uxOwnerDocument2Dated.SetToNullValue()
        If entTiOwner.INSTRDATE2.HasValue AndAlso entTiOwner.INSTRDATE2 <> Nothing Then
            Dim instDate As String = entTiOwner.INSTRDATE2.Value.ToString("MM/dd/yyyy")
            uxOwnerDocument2Dated.Value = instDate
        End If

        uxOwnerDocument2DropDown.Text = entTiOwner.INSTRNAME2
        uxOwnerDocument2EncumbranceMasked.Value = entTiOwner.ENCUMAMT2
        uxOwnerDocument2PageTextBox.Text = entTiOwner.PAGENO2
        uxOwnerDocument2RecordedDate.SetToNullValue()
        If entTiOwner.RECDATE2.HasValue AndAlso entTiOwner.RECDATE2 <> Nothing Then
            Dim recDate As String = entTiOwner.RECDATE2.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiOwner.RECTIME2)
            uxOwnerDocument2RecordedDate.Value = recDate
        End If

        uxOwnerDocument3BookTextBox.Text = entTiOwner.BOOKNO3
        uxOwnerDocument3Dated.SetToNullValue()
        If entTiOwner.INSTRDATE3.HasValue AndAlso entTiOwner.INSTRDATE3 <> Nothing Then
            Dim instDate As String = entTiOwner.INSTRDATE3.Value.ToString("MM/dd/yyyy")
            uxOwnerDocument3Dated.Value = instDate
        End If

        uxOwnerDocument3DropDown.Text = entTiOwner.INSTRNAME3
        uxOwnerDocument3EncumbranceMasked.Value = entTiOwner.ENCUMAMT3
        uxOwnerDocument3PageTextBox.Text = entTiOwner.PAGENO3
        uxOwnerDocument3RecordedDate.SetToNullValue()
        If entTiOwner.RECDATE3.HasValue AndAlso entTiOwner.RECDATE3 <> Nothing Then
            Dim recDate As String = entTiOwner.RECDATE3.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiOwner.RECTIME3)
            uxOwnerDocument3RecordedDate.Value = recDate
        End If

        uxOwnerPolicyCoverageMasked.Value = entTiOwner.COVERAGE

        uxOwnerPolicyEffectiveDate.SetToNullValue()
        If entTiOwner.EFFDATE.HasValue AndAlso entTiOwner.EFFDATE <> Nothing Then
            Dim effDate As String = entTiOwner.EFFDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiOwner.EFFTIME)
            uxOwnerPolicyEffectiveDate.Value = effDate
        End If

        uxOwnerPolicyIssuedDate.SetToNullValue()
        If entTiOwner.ISSUEDATE.HasValue AndAlso entTiOwner.ISSUEDATE <> Nothing Then
            Dim issueDate As String = entTiOwner.ISSUEDATE.Value.ToString("MM/dd/yyyy") + " " + ConvertIntegerToTime(entTiOwner.ISSUETIME)
            uxOwnerPolicyIssuedDate.Value = issueDate
        End If

        uxOwnerPolicyNumberTextBox.Text = entTiOwner.POLICYNO


        Dim endorsementDal As EndorsementDAL = New EndorsementDAL(_dataPath, _dbEngine)
        ' The endorsement choices are chosen by the file's UWCODE and UWSTUSE, not by _fileNo.
        ' They back the Description combo column, and each row shows the choice's NAME.
        entEndorsement = endorsementDal.GetRecord(myFile.UWCODE, myFile.UWSTUSE)
        Dim descriptionColum As GridViewComboBoxColumn = TryCast(uxEndorsementsGridView.Columns("Description"), GridViewComboBoxColumn)
        descriptionColum.DataSource = entEndorsement
        descriptionColum.DisplayMember = "NAME"

        Dim tiEndorseDal As TiEndorsementsDAL = New TiEndorsementsDAL(_dataPath, _dbEngine)
        ' The file's own endorsement rows are bound after the Description column has been given
        ' its choices.
        entTiEndorsement = tiEndorseDal.GetTiEndorsements(_fileNo)
        uxEndorsementsGridView.DataSource = entTiEndorsement
    End Sub

    ''' <summary>
    ''' Turns an HHMMSS integer into h:m:s text with an AM/PM suffix. For example, 93015 pads to
    ''' "093015" and gives "09:30:15 AM", while 143000 becomes 023000 and gives "02:30:00 PM".
    ''' </summary>
    Private Function ConvertIntegerToTime(ByVal theTime As Integer?) As String
        Dim convertedTime As String = String.Empty
        ' With -1 as the start value, a null input falls through the > 0 test, so null, 0 and
        ' negative inputs all return an empty string.
        Dim originalTime As Integer = -1
        If theTime.HasValue Then
            originalTime = theTime
        End If
        If originalTime > 0 Then
            Dim myVal As String = originalTime.ToString
            If myVal.Length < 6 Then
                ' Padding keeps the two-digit slices aligned. For example, 500 becomes "000500"
                ' and gives "00:05:00 AM", because hour 00 is not turned into 12.
                myVal = myVal.PadLeft(6, "0"c)
            End If
            Dim midVal As String = "AM"
            ' The suffix is PM from 120000 on, and hours from 13 on are shown on the 12-hour clock.
            If originalTime >= 120000 Then
                ' 120000 to 125959 keep hour 12 and only gain PM, e.g. 120500 gives "12:05:00 PM".
                midVal = "PM"
                If originalTime >= 130000 Then
                    myVal = (originalTime - 120000).ToString("000000")
                End If
            End If
            'return the value constructed
            convertedTime = Mid(myVal, 1, 2) & ":" & Mid(myVal, 3, 2) & ":" & Mid(myVal, 5) & " " & midVal
        End If
        ' The input is not range-checked, so a value with more than six digits puts all digits
        ' after the fourth into the seconds part.
        Return convertedTime
    End Function
#End Region

#Region "Emails Tab"

    ''' <summary>
    ''' Clicking any command cell in the emails grid opens the selected emails, whichever column the
    ''' cell is in.
    ''' </summary>
    Private Sub uxEmailsGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CommandCellClick
        OpenSelectedEmails()
    End Sub

#End Region

#Region "Documents Tab"

    ''' <summary>
    ''' Serves both the New Document and New Emails buttons. It passes the import path to
    ''' Process.Start, which hands it to the shell to open.
    ''' </summary>
    Private Sub uxNewDocument_Click(sender As Object, e As EventArgs) Handles uxNewDocument.Click, uxNewEmails.Click
        Dim IMPath As String = _viewerOptions.ImportPath
        System.Diagnostics.Process.Start(IMPath)
    End Sub

    ''' <summary>
    ''' Copies each file picked in a multi-select dialog into the file's archive folder, under a
    ''' Downloads subfolder when documents are kept in the cloud. A file that is already listed asks
    ''' before it is overwritten. LoadDocuments runs once, after every file has been handled.
    ''' </summary>
    Private Sub uxBrowseButton_Click(sender As Object, e As EventArgs) Handles uxBrowseButton.Click
        Dim myFileNames() As String = Nothing
        Dim myResponse As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

        Using fd As OpenFileDialog = New OpenFileDialog()
            fd.Title = "Select Documents to Open"
            fd.RestoreDirectory = True
            fd.InitialDirectory = _viewerOptions.ImportPath
            fd.FileName = String.Empty
            fd.Multiselect = True
            If fd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                myFileNames = fd.FileNames
            End If
        End Using

        'Now we have the names start looping through them and removing them to their proper place
        If myFileNames IsNot Nothing Then
            For Each myFileName As String In myFileNames
                ' The answer is reset to Yes for each file, so declining to overwrite one file
                ' does not skip the files after it.
                myResponse = Windows.Forms.DialogResult.Yes
                HelperFunctions.ValidFileName(_fileNo)
                ' The folder is built from _dataPath with no separator added, so _dataPath must
                ' already end with a backslash.
                Dim newPath As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\"
                If _docsInCloud = True Then
                    newPath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\"
                End If
                ' CreateDirectory also creates any missing parent folders.
                If IO.Directory.Exists(newPath) = False Then
                    IO.Directory.CreateDirectory(newPath)
                End If

                ' The target keeps only the source file's name. Two picked files with the same
                ' name from different folders map to the same target.
                Dim targetFileName As String = System.IO.Path.Combine(newPath, System.IO.Path.GetFileName(myFileName))
                ' The duplicate check looks at _docs, the list as last loaded, not at the disk. It
                ' is not refreshed inside the loop, so the second of two same-named picks
                ' overwrites the first without a prompt. More than one _docs entry with the same
                ' FullName would make SingleOrDefault throw.
                If _docs.Where(Function(d As Documents) d.FullName = targetFileName).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                    myResponse = MessageBox.Show(Me, System.IO.Path.GetFileName(targetFileName) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If

                If myResponse = Windows.Forms.DialogResult.Yes Then
                    'If copy is true then we just go ahead and overwrite it
                    IO.File.Copy(myFileName, targetFileName, True)
                    ' The upload runs only after the local copy, and only if the copied file is
                    ' present at the target path.
                    If _docsInCloud = True Then
                        'Upload the new file to Azure cloud
                        If IO.File.Exists(targetFileName) Then
                            Dim myData As ccData = New ccData
                            If myData IsNot Nothing Then
                                myData.UploadDocumentToCloud(_clientNo, _fileNo, targetFileName, _dataPath)
                            End If
                        End If
                    End If
                End If
            Next
            'Now refresh the directory to make sure its up to date.
            LoadDocuments()
        End If
    End Sub

    Private Sub uxOpenDocument_Click(sender As Object, e As EventArgs) Handles uxOpenDocument.Click
        OpenSelectedDocuments()
    End Sub

    ''' <summary>
    ''' Syncs the archive documents first, then reloads the list, so the grid reflects the result of
    ''' the sync. The array order is client number, file number, then data path.
    ''' </summary>
    Private Sub uxRefreshList_Click(sender As Object, e As EventArgs) Handles uxRefreshList.Click
        Dim syncInfo() As String = {_clientNo, _fileNo, _dataPath}
        Dim myData As ccData = New ccData
        myData.UploadArchiveDocumentsSync(syncInfo, _ccMasterId, _clientId)
        LoadDocuments()
    End Sub

    ''' <summary>
    ''' Only starts an edit on the first cell of the current row, the one holding the file name.
    ''' Nothing happens when no row is current.
    ''' </summary>
    Private Sub uxRenameDocument_Click(sender As Object, e As EventArgs) Handles uxRenameDocument.Click
        'Call to start editing the name of the first cell in the row to be renamed which is the
        'cell containing the textbox with the filename
        If uxDocsGrid.CurrentRow IsNot Nothing Then
            uxDocsGrid.CurrentRow.Cells(0).BeginEdit()
        End If
    End Sub
#End Region

End Class
