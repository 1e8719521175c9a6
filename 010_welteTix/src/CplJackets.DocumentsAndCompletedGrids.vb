' Handles the document and completed-order grids of the form and loads each partner's option lists
' in the background. Clicking View on a document row builds a Documents record and places the file
' under the archive folder built from args(2) and args(1), fetching it first from the atom service
' or the cloud when needed, then opens DocumentViewer modally. Clicking a completed order's
' documents cell downloads every URL into that folder, uploads the bytes to the cloud and restarts
' the documents worker to refresh the list. The DoWork handlers fill shared fields such as prop,
' the cached option lists and orders, and the RunWorkerCompleted handlers bind them to controls on
' the UI thread. The toggle-changing handlers stop a mode switch while the related worker is still
' busy.
Imports System.Xml.Serialization
Imports System.IO
Imports welteTix.WCFAtoms
Imports dalreZa.ImageViews
Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Every rule is checked, with one message box for each failure rather than stopping at the
    ''' first one, so two missing choices show two boxes and return False.
    ''' </summary>
    Private Function ValidateAlliant() As Boolean
        Dim result As Boolean = True

        If uxCplRadioButton.IsChecked Then
            If uxCPLJacketTypesAlliant.SelectedValue = String.Empty Then
                MsgBox("Please select CPL Type", MsgBoxStyle.Critical, Me.Text)
                result = False
            End If
            ' The attorney box is disabled when the CPL response says not to show attorneys, and
            ' this check is then skipped.
            If uxAttorneys.Enabled AndAlso uxAttorneys.SelectedValue = 0 Then
                MsgBox("Please select an attorney", MsgBoxStyle.Critical, Me.Text)
                result = False
            End If
        Else
            ' In jacket mode uxAttorneys holds the jacket types (it is relabelled "Jacket Type:"
            ' when the options load), so an empty selection there means no jacket type was chosen.
            If uxAttorneys.SelectedValue = String.Empty Then
                MsgBox("Please select Jacket Type", MsgBoxStyle.Critical, Me.Text)
                result = False
            End If

        End If

        Return result
    End Function

    ''' <summary>
    ''' Handles the View command on the documents grid. It gets the file into place and then opens
    ''' the viewer, and any failure along the way ends as a message box.
    ''' </summary>
    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Try
            Dim s As String = e.Column.Name
            If s = "View" Then
                ' The row must be bound to a tblDocument, or DirectCast throws and the catch below
                ' shows the message.
                Dim doc As ccLink.tblDocument = DirectCast(e.Row.DataBoundItem, ccLink.tblDocument)
                Dim documents1 As New Documents()

                documents1.createDate = doc.CreatedDateTime
                documents1.displayText = doc.DocumentName
                ' FileSize must have a value; reading Value on an empty one throws, and the viewer
                ' is not opened.
                documents1.fileSize = doc.FileSize.Value
                documents1.id = doc.DocumentID
                documents1.name = doc.DocumentName
                Dim TempPath As String
                ' Cloud copies go in a Downloads subfolder, local copies in the file's own folder.
                ' With args(2) "C:\Data\" and a file name that ValidFileName leaves as "123", this
                ' gives "C:\Data\ARCHIVE DOCUMENTS\123\Downloads". args(2) must end with a
                ' separator, because none is added here.
                If docsInCloud Then
                    TempPath = args(2) + "ARCHIVE DOCUMENTS" + "\" + HelperFunctions.ValidFileName(args(1).Trim()) + "\Downloads"
                Else
                    TempPath = args(2) + "ARCHIVE DOCUMENTS" + "\" + HelperFunctions.ValidFileName(args(1).Trim())
                End If

                ' PathInFolder throws when the document name would resolve outside TempPath. The
                ' exception reaches the catch below, so no file is written and no viewer opens.
                documents1.fullName = PathInFolder(TempPath, doc.DocumentName)

                ' Rows whose FileNo is "ATOM" are fetched through the WCF atom service, not from
                ' disk or the cloud.
                If doc.FileNo IsNot Nothing AndAlso doc.FileNo = "ATOM" Then
                    ' Only the digits of args(0) are kept for the company id; for example
                    ' "CC-0042" becomes "0042".
                    Dim strCCMasterID As String = System.Text.RegularExpressions.Regex.Replace(args(0), "[^0-9]", "")
                    Dim _msToken As New WCFAtoms.msToken
                    _msToken.UserName = creds.userName
                    _msToken.Password = creds.userPassword
                    _msToken.CompanyId = strCCMasterID
                    _msToken.CompanyName = args(16)
                    _msToken.Args = doc.DocumentID
                    _msToken.Command = "GetAnAtom"
                    Dim _atomResults As msTokenAtoms

                    ' The client is disposed after the single call, and the returned token
                    ' replaces the request token, so its ResultsNumber and Results are read below.
                    Using client As New WCFAtoms.WCFAtomsClient("BasicHttpBinding_IWCFAtoms")
                        _msToken = client._Tokenize("<service-user>", "<service-password>", _msToken)
                    End Using

                    ' A missing result number or -1 ends the handler quietly, with no viewer. A
                    ' non-numeric value makes CDbl throw into the catch.
                    If _msToken.ResultsNumber Is Nothing OrElse CDbl(_msToken.ResultsNumber) = -1 Then
                        Exit Sub
                    End If

                    ' The Results text is turned into msTokenAtoms. If nothing comes back, the
                    ' write is skipped but the viewer still opens.
                    _atomResults = DeserializeTokenResults(_msToken.Results)

                    If _atomResults IsNot Nothing Then
                        ' An empty blob writes nothing, so the viewer opens whatever file is
                        ' already at fullName.
                        If _atomResults.atom.VBlob.Length <> 0 Then
                            ' FileMode.Create replaces a copy left by an earlier view, so the
                            ' viewer opens each time.
                            Using stream As New FileStream(documents1.fullName, FileMode.Create)
                                stream.Write(_atomResults.atom.VBlob, 0, _atomResults.atom.VBlob.Length)
                                stream.Flush()
                            End Using

                        End If
                    End If
                Else
                    ' Documents that are not atoms are downloaded only when docsInCloud is set;
                    ' otherwise the file is expected in the local archive folder.
                    If docsInCloud Then
                        HelperFunctions.DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, doc.DocumentID)
                    End If
                End If

                ' The viewer is modal and is disposed once it is closed.
                Using viewer = New DocumentViewer(args(1).Trim(), docsInCloud, args(0), args(2), documents1, MRUBranch, Nothing)
                    viewer.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ' Every failure in the handler ends here as a message box and nothing is rethrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Handles the View command on the second documents grid. It follows the same steps as the
    ''' handler above without the atom branch, and it creates the target folder first.
    ''' </summary>
    Private Sub uxDocumentsGarbeTixGridView_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentsGarbeTixGridView.CommandCellClick
        Try
            Dim s As String = e.Column.Name
            If s = "View" Then
                Dim doc As ccLink.tblDocument = DirectCast(e.Row.DataBoundItem, ccLink.tblDocument)
                Dim documents1 As New Documents()
                documents1.createDate = doc.CreatedDateTime
                documents1.displayText = doc.DocumentName
                documents1.fileSize = doc.FileSize.Value
                documents1.id = doc.DocumentID
                documents1.name = doc.DocumentName
                Dim _filePath As String = String.Empty
                If docsInCloud Then
                    _filePath = args(2) + "ARCHIVE DOCUMENTS" + "\" + HelperFunctions.ValidFileName(args(1).Trim()) + "\Downloads"
                Else
                    _filePath = args(2) + "ARCHIVE DOCUMENTS" + "\" + HelperFunctions.ValidFileName(args(1).Trim())
                End If
                ' Creating the folder up front gives the cloud download and the viewer a location
                ' that exists.
                If Not IO.Directory.Exists(_filePath) Then
                    IO.Directory.CreateDirectory(_filePath)
                End If
                documents1.fullName = PathInFolder(_filePath, doc.DocumentName)
                If docsInCloud Then
                    Call HelperFunctions.DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, doc.DocumentID)
                End If

                Using viewer = New DocumentViewer(args(1).Trim(), docsInCloud, args(0), args(2), documents1, MRUBranch, Nothing)
                    viewer.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler formats cells for all four grids. Cell elements are reused across columns as the
    ''' grid scrolls, so the image settings applied to documentname cells are reset in the Else
    ''' branch for every other column.
    ''' </summary>
    Private Sub uxDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocumentsGridView.CellFormatting, uxDocumentsGarbeTixGridView.CellFormatting,
            uxOrdersGridView.CellFormatting, uxCompletedGridView.CellFormatting
        Select Case e.Column.Name.ToLower()
            Case "size"
                ' Header cells keep their caption and are not converted.
                If TypeOf e.CellElement Is GridHeaderCellElement Then Exit Select
                ' A size of 0 is shown blank, and any other size gets group separators; for
                ' example 1234567 shows as "1,234,567" under an en-US culture.
                Dim size As Long = CType(e.CellElement.Value, Long)
                If size = 0 Then
                    e.CellElement.Text = String.Empty
                    Exit Select
                End If
                e.CellElement.Text = size.ToString("N0")
            Case "documentname"
                ' GetExtension gives ".pdf" for "deed.pdf" and an empty string for a name with no
                ' extension. The empty case becomes "." and serves as its own icon key.
                Dim filename As String = System.IO.Path.GetExtension(e.CellElement.Text)
                If filename.IndexOf(".") = -1 Then
                    filename = "." + filename
                End If
                ' Icons are cached in ImageList1 by extension, so the shell lookup happens once
                ' for each extension.
                If Not ImageList1.Images.ContainsKey(filename) Then
                    ImageList1.Images.Add(filename, IconClass.GetSmallIconFromExtension(filename).ToBitmap())
                End If

                CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(filename)
                CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
            Case Else
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.EnabledProperty, ValueResetFlags.Local)
        End Select
        ' The type test is exact, so subclasses of GridCommandCellElement are not matched.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim deleteCell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

            If deleteCell IsNot Nothing Then
                ' The first child of a command cell is taken to be its button. When that button
                ' carries an image, its fill and border are collapsed so only the image shows.
                Dim button As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                If button.Image IsNot Nothing Then
                    deleteCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    deleteCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles the documents cell of the completed-orders grid. It downloads each order document,
    ''' uploads them, and then refreshes the documents list through the worker.
    ''' </summary>
    Private Sub uxCompletedGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxCompletedGridView.CommandCellClick
        Select Case (e.Column.Name.ToUpper())
            Case "DOCUMENTS"
                Dim i As Integer = 0
                ' This folder never has the Downloads suffix, whatever the docsInCloud setting.
                Dim folder = args(2) + "ARCHIVE DOCUMENTS" + "\" + HelperFunctions.ValidFileName(args(1).Trim)
                Dim myrow As ccLink.tblGarbeTixOrderLog = DirectCast(e.Row.DataBoundItem, ccLink.tblGarbeTixOrderLog)
                If myrow IsNot Nothing Then
                    Dim URLList As New List(Of String)
                    ' URL can hold several addresses joined by "~"; for example "u1~u2" gives two
                    ' downloads.
                    If myrow.URL.Contains("~") Then
                        URLList = myrow.URL.Split("~").ToList()
                    Else
                        URLList.Add(myrow.URL)
                    End If
                    Dim client As New System.Net.WebClient
                    Dim DocumentBytes As New List(Of Documentbyte)
                    For Each url As String In URLList
                        ' i counts every URL, including ones that fail later, so each file number
                        ' matches the URL's position.
                        i = i + 1
                        Try
                            Dim _doc As New Documentbyte()
                            ' A reference "T1" with two URLs gives "T1_1.pdf" and "T1_2.pdf", and
                            ' with one URL gives "T1.pdf".
                            If URLList.Count > 1 Then
                                _doc.documentName = myrow.TransactionExternalRef + "_" + i.ToString() + ".pdf"
                            Else
                                _doc.documentName = myrow.TransactionExternalRef + ".pdf"
                            End If

                            If Not IO.Directory.Exists(folder) Then
                                IO.Directory.CreateDirectory(folder)
                            End If
                            Dim docPath As String = PathInFolder(folder, _doc.documentName)
                            FileDownloader.DownloadFileFromURLToPath(url, docPath)
                            ' The downloaded file is read back and base64-encoded for the upload
                            ' call.
                            _doc.docBytes = Convert.ToBase64String(IO.File.ReadAllBytes(docPath))
                            _doc.docExtension = ".pdf"
                            _doc.docLink = url
                            ' The mode prefix is added after the file was saved, so the disk copy
                            ' keeps "T1.pdf" while the upload is named, for example,
                            ' "Jacket_T1.pdf". If no mode button is on, docType stays unset and no
                            ' prefix is added.
                            If uxJacketsRadioButton.ToggleState = ToggleState.On Then
                                _doc.documentName = "Jacket_" + _doc.documentName
                                _doc.docType = "PolicyJacket"
                            ElseIf uxCplRadioButton.ToggleState = ToggleState.On Then
                                _doc.docType = "CPL"
                                _doc.documentName = "CPL_" + _doc.documentName
                            ElseIf uxCommitmentRadioButton.ToggleState = ToggleState.On Then
                                _doc.docType = "CommitmentCPL"
                                _doc.documentName = "Commitment_" + _doc.documentName
                            End If
                            ' Only documents that downloaded and were read without error reach the
                            ' list. A failing URL is dropped silently and the others still go
                            ' through.
                            DocumentBytes.Add(_doc)
                        Catch ex As Exception

                        End Try

                    Next
                    ' Uploads run one by one on the UI thread, after every download has finished.
                    For Each doc In DocumentBytes
                        Call HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, doc.documentName, doc.docType, doc.docBytes, docsInCloud)
                    Next
                    ' RunWorkerAsync throws on a busy BackgroundWorker, so the refresh starts only
                    ' when the worker is idle. The partner decides which waiting bar is shown.
                    If Not _cplJacketDocumentsThread.IsBusy Then
                        If partner = "GarbeTix" Then
                            Me.uxDocumentsGarbeTixWaitingBar.Visible = True
                            Me.uxDocumentsGarbeTixWaitingBar.StartWaiting()
                        Else
                            Me.uxDocumentsWaitingBar.Visible = True
                            Me.uxDocumentsWaitingBar.StartWaiting()
                        End If

                        _cplJacketDocumentsThread.RunWorkerAsync()
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Resolves the folder and the combined path and requires the combined path to stay inside the
    ''' folder. Without the trailing separator, "C:\A\B" would also accept "C:\A\BC\x.pdf". A name
    ''' such as "..\x.pdf" resolves outside and raises IOException. The comparison ignores case, as
    ''' Windows paths do.
    ''' </summary>
    Private Shared Function PathInFolder(ByVal folder As String, ByVal name As String) As String
        Dim basePath As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(Path.Combine(folder, name))
        If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Invalid document name: " + name)
        End If
        ' The result is the folder and the name joined as given, not the normalized path used for
        ' the check.
        Return folder + "\" + name
    End Function

    ''' <summary>
    ''' Each list item takes the font of its drop-down.
    ''' </summary>
    Private Sub uxCoverageTypesDropDown_VisualListItemFormatting(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxCoverageTypesCaticDropDown.VisualListItemFormatting
        args.VisualItem.Font = Me.uxCoverageTypesCaticDropDown.Font
    End Sub

    Private Sub uxPolicyTypesDropDown_VisualListItemFormatting(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxPolicyTypesCaticDropDown.VisualListItemFormatting,
            uxAttorneys.VisualListItemFormatting, uxBranchesFirstNationalDropDown.VisualListItemFormatting, uxCPLJacketTypesAlliant.VisualListItemFormatting,
            uxCplPolicyTypesFirstNationalDropDown.VisualListItemFormatting, uxIssuingOffice.VisualListItemFormatting, uxOffices.VisualListItemFormatting,
            uxProductSuffixInvestors.VisualListItemFormatting, uxProductsInvestors.VisualListItemFormatting, uxSettlementProvider.VisualListItemFormatting
        ' Every drop-down in this handler takes its item font from uxPolicyTypesCaticDropDown,
        ' whichever control raised the event.
        args.VisualItem.Font = Me.uxPolicyTypesCaticDropDown.Font
    End Sub

    Private Sub uxPropertyTypesDropDown_VisualListItemFormatting(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxPropertyTypesCaticDropDown.VisualListItemFormatting
        args.VisualItem.Font = Me.uxPropertyTypesCaticDropDown.Font
    End Sub

    Private Sub uxWestcorDropdown_VisualListItemFormatting(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxCplTypesWestcorDropdown.VisualListItemFormatting
        args.VisualItem.Font = Me.uxCplTypesWestcorDropdown.Font
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. prop is loaded once and then shared by the other option workers. A
    ''' missing record or an empty state ends the work early and leaves the lists as they were.
    ''' </summary>
    Private Sub _optionsWestcorThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _optionsWestcorThread.DoWork
        If prop Is Nothing Then
            Dim dal As New PropertyDAL(args(2), dbEngine)
            prop = dal.GetRecord(args(1).Trim(), 1)
            If prop Is Nothing OrElse prop.PROPSTATE = String.Empty Then
                Return
            End If
        End If

        ' MaxJsonLength is raised to Int32.MaxValue so large option lists are not rejected by the
        ' serializer's default limit.
        Dim js As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
        'Get Jacket Types based on the state
        If policyTypesWestcor Is Nothing OrElse policyTypesWestcor.Count = 0 Then
            ' The jacket types are cached and fetched only when the list is Nothing or empty. The
            ' user name is URL-escaped, and the state is appended as it is.
            Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Westcor/getJacketTypes?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString() & "&ccmasterid=" & ccMasterId.ToString + "&state=" + prop.PROPSTATE, String.Empty)
            policyTypesWestcor = js.Deserialize(Of List(Of CplJackets.NVPair))(response)
        End If

        ' The CPL types are cached the same way, keyed on the property state only.
        If cplTypesWestcor Is Nothing OrElse cplTypesWestcor.Count = 0 Then
            Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Westcor/getCPLTypes?state=" + prop.PROPSTATE, String.Empty)
            cplTypesWestcor = js.Deserialize(Of List(Of CplJackets.NVPair))(response)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the fetch. It binds the list for whichever mode is on. With
    ''' neither mode on, the DataSource is left unchanged, but the waiting bar is still hidden.
    ''' </summary>
    Private Sub _optionsWestcorThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _optionsWestcorThread.RunWorkerCompleted
        Me.uxCplTypesWestcorDropdown.DisplayMember = "Name"
        Me.uxCplTypesWestcorDropdown.ValueMember = "Value"

        If uxCplRadioButton.ToggleState = ToggleState.On Then
            uxCplTypesWestcorDropdown.DataSource = cplTypesWestcor
        ElseIf uxJacketsRadioButton.ToggleState = ToggleState.On Then
            uxCplTypesWestcorDropdown.DataSource = policyTypesWestcor
        End If

        waitingBar.StopWaiting()
        waitingBar.Visible = False

    End Sub

    ''' <summary>
    ''' Fetches only the response for the mode that is on, and only once per form, because each
    ''' response is kept in its field after the first load.
    ''' </summary>
    Private Sub _optionsAlliantNationalThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _optionsAlliantNationalThread.DoWork

        If prop Is Nothing Then
            Dim dal As New PropertyDAL(args(2), dbEngine)
            prop = dal.GetRecord(args(1).Trim(), 1)
            If prop Is Nothing OrElse prop.PROPSTATE = String.Empty Then
                Return
            End If
        End If

        Try
            Dim js As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            If uxCplRadioButton.IsChecked AndAlso cplAlliant Is Nothing Then

                Dim resp As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/GetCPLInfo?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&ccmasterid=" & ccMasterId & "&PropState=" & prop.PROPSTATE, String.Empty)
                cplAlliant = js.Deserialize(Of CPLInfoResponse)(resp)
            End If


            If uxJacketsRadioButton.IsChecked AndAlso jacketResponseAlliant Is Nothing Then
                Dim resp As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/InitializeJacket?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&fileNo=" & Web.HttpUtility.UrlEncode(args(1)) & "&Propstate=" & prop.PROPSTATE, String.Empty)
                jacketResponseAlliant = js.Deserialize(Of PjResponse)(resp)
            End If

        Catch ex As Exception
            ' Rethrowing keeps the stack trace. The exception then comes to RunWorkerCompleted as
            ' e.Error.
            Throw
        End Try
    End Sub

    Private Sub _optionsAlliantNationalThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _optionsAlliantNationalThread.RunWorkerCompleted

        ' On a worker error the message is shown, nothing is rebound and the loading bar is
        ' stopped below.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
        ElseIf uxCplRadioButton.ToggleState = ToggleState.On Then
            ' The attorney source is cleared first, so a jacket-type list bound earlier does not
            ' remain under the CPL labels.
            uxAttorneys.DataSource = Nothing
            If cplAlliant Is Nothing Then
                MsgBox("Unable to load Alliant National CPL options.", MsgBoxStyle.Critical, Me.Text)
            ElseIf cplAlliant.success Then
                'Bind the offices
                If cplAlliant.offices.success Then
                    Me.uxOffices.DisplayMember = "OfficeName"
                    Me.uxOffices.ValueMember = "OfficeId"
                    Me.uxOffices.DataSource = cplAlliant.offices.offices
                Else
                    MsgBox(cplAlliant.offices.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                End If

                'Bind the attorneys
                If cplAlliant.ShowAttorney Then
                    Me.uxAttorneys.DisplayMember = "Name"
                    Me.uxAttorneys.ValueMember = "Id"
                    Me.uxAttorneys.DataSource = cplAlliant.attorneys
                    Me.uxAttorneys.Visible = True
                    Me.lblAttorney.Visible = True
                Else
                    ' When attorneys are not shown the box is disabled, and ValidateAlliant then
                    ' skips its attorney check.
                    Me.uxAttorneys.Enabled = False
                    Me.lblAttorney.Visible = True
                End If
                ' The CPL layout shows the lender clause, the CPL address and the CPL type list,
                ' and hides the signatory.
                Me.ckUseCPLAddress.Checked = True
                Me.ddlLenderClause.Visible = True
                Me.lblLenderClause.Visible = True
                Me.uxSignatory.Visible = False
                Me.lblSignatory.Visible = False
                Me.ckUseCPLAddress.Visible = True
                Me.uxCPLAddress.Visible = True
                Me.uxAttorneys.Visible = True
                Me.lblAttorney.Visible = True
                Me.lblAttorney.Text = "Attorney:"
                Me.uxCPLJacketTypesAlliant.Visible = True
                Me.lblCPLType.Visible = True
            Else
                MsgBox(cplAlliant.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If
            'End CPL
        ElseIf uxJacketsRadioButton.ToggleState = ToggleState.On Then
            If jacketResponseAlliant Is Nothing Then
                MsgBox("Unable to load Alliant National jacket options.", MsgBoxStyle.Critical, Me.Text)
            ElseIf jacketResponseAlliant.success Then
                ' In jacket mode uxAttorneys serves as the jacket-type list. It is cleared here,
                ' relabelled below and enabled, so ValidateAlliant requires a value in it.
                uxAttorneys.DataSource = Nothing
                'Bind the offices
                Me.uxOffices.DisplayMember = "OfficeName"
                Me.uxOffices.ValueMember = "OfficeId"
                Me.uxOffices.DataSource = jacketResponseAlliant.Offices

                Me.ddlLenderClause.Visible = False
                Me.lblLenderClause.Visible = False
                Me.uxCPLJacketTypesAlliant.Visible = False
                Me.lblCPLType.Visible = False
                Me.ckUseCPLAddress.Visible = False
                Me.uxCPLAddress.Visible = False
                Me.lblAttorney.Text = "Jacket Type:"
                uxAttorneys.Enabled = True

            Else
                MsgBox(jacketResponseAlliant.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If
            'End CPJacket
        End If
        ' The loading bar is stopped on every path, including errors and failed responses.
        rdLoading.StopWaiting()
        rdLoading.Visible = False

    End Sub

    ''' <summary>
    ''' Switching mode is cancelled while the partner's options worker is busy, so its results are
    ''' not bound under the other mode. For GarbeTix the orders worker is checked instead.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanging(sender As Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxJacketsRadioButton.ToggleStateChanging
        ' For a partner not named here, args.Cancel is left untouched.
        Select Case partner
            Case "FirstNational"
                args.Cancel = _optionsFirstNationalThread.IsBusy
            Case "GarbeTix"
                args.Cancel = _cplJacketOrdersGarbeTix.IsBusy
            Case "CATIC"
                args.Cancel = _optionsCaticThread.IsBusy
            Case "WestcorTitleSearch"
                args.Cancel = _optionsWestcorThread.IsBusy
            Case "AlliantNational"
                args.Cancel = _optionsAlliantNationalThread.IsBusy
        End Select
    End Sub

    ''' <summary>
    ''' Each branch cancels the switch only when the options worker is busy. For example, if only
    ''' _cplJacketsOrdersThread is running, args.Cancel is set to False and the switch goes ahead.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanging(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxCplRadioButton.ToggleStateChanging

        Select Case partner
            Case "FirstNational"
                If Not _optionsFirstNationalThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy Then
                Else
                    args.Cancel = _optionsFirstNationalThread.IsBusy
                End If
            Case "GarbeTix"
                args.Cancel = _cplJacketOrdersGarbeTix.IsBusy
            Case "CATIC"
                If Not _optionsCaticThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy Then
                Else
                    args.Cancel = _optionsCaticThread.IsBusy
                End If
            Case "WestcorTitleSearch"
                If Not _optionsWestcorThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy Then
                Else
                    args.Cancel = _optionsWestcorThread.IsBusy
                End If
            Case "AlliantNational"
                If Not _optionsAlliantNationalThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy Then
                Else
                    args.Cancel = _optionsAlliantNationalThread.IsBusy
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and fills orders for the partner. For "Investors", CPLs are loaded
    ''' whatever mode is on; other partners load CPLs or jackets according to the CPL button. The
    ''' service client is disposed when the block ends.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketsOrdersThread.DoWork
        Using client = New ccLink.TelteNexClient()
            If partner = "Investors" Then
                orders = client.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            ElseIf uxCplRadioButton.ToggleState = ToggleState.On Then
                orders = client.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            Else
                ' Both PRIBETOR flags are reset before each jacket load, so they reflect only the
                ' current orders.
                IsNCTIlp = False
                IsNCTIop = False
                orders = client.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
                If partner = "PRIBETOR" Then
                    For Each jacket In orders
                        ' The first two characters of PolicyNumber decide the flags, so it must be
                        ' at least two characters long. "LP12345" sets IsNCTIlp, "OP9" sets
                        ' IsNCTIop, and both flags can end up True across several jackets.
                        If jacket.CPLorJacket <> "CPL" AndAlso jacket.PolicyNumber.Substring(0, 2) = "LP" Then
                            IsNCTIlp = True
                        ElseIf jacket.CPLorJacket <> "CPL" AndAlso jacket.PolicyNumber.Substring(0, 2) = "OP" Then
                            IsNCTIop = True
                        End If
                    Next
                End If
            End If
        End Using
    End Sub

End Class
