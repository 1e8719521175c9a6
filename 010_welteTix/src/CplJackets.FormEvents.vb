' Runs the CPL and jacket ordering form's events. On load it reads the file's master record, fills
' the status bar, and shows at most one partner's option box before switching to CPL mode and
' starting the documents worker. Background workers fetch the order lists, the documents and one
' partner's branch lists off the UI thread. Shared fields such as docs and the partner lists carry
' each worker's data from DoWork to its RunWorkerCompleted handler, which binds the data to grids
' or drop-downs and stops the waiting bars. Closing and credential changes wait until those
' workers are idle, and selection handlers call the web API synchronously on the UI thread to fill
' dependent lists.
Imports System.ComponentModel
Imports System.IO
Imports System.Web.Script.Serialization
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Shows the partner's options (the group boxes share one place on the form), then turns CPL
    ''' mode on: its ToggleStateChanged handler loads the orders and the partner's lists.
    ''' </summary>
    Private Sub CplJackets_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using New WaitCursor()
            Try
                ' Trimmed, args(1) is the key for the file's records and also titles the form.
                ' args(2) goes to the DALs and is also the prefix of the archive folder path in
                ' the documents worker.
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = Me.logo
                Me.Text = "Services Gateway - CPLs & Jackets - " & args(1).Trim
                ' The master record is read first because UseCPLAddress_CheckStateChanged and
                ' LoadTheFundOptions both test entccMaster for Nothing before using it.
                entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).Trim)

                ' The credentials button and the partner login show only when partner credentials
                ' were handed in.
                btnCredentials.Visible = credsCollab IsNot Nothing
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
                uxUser.Text = creds.userName
                uxUserLabel.Text = "Closers' Link User:"
                ' docsInCloud is shown here but collapsed below; the same flag chooses between the
                ' cloud service and the archive folder in _cplJacketDocumentsThread_DoWork.
                uxDocsInCloud.Text = docsInCloud.ToString
                s.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed
                If btnCredentials.Visible Then
                    ' This branch runs only when btnCredentials was made visible, which needs
                    ' credsCollab to be non-null, so dereferencing it here cannot hit Nothing.
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                Else
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                End If
            Catch ex As Exception
            End Try

            ' All eight boxes are hidden before one is shown, so only the case that matches
            ' partner ends up visible. A partner value with no Case below leaves every option box
            ' hidden.
            For Each box As RadGroupBox In {uxFirstNationalGroupBox, uxCaticCplGroupBox, uxCaticPolicyGroupBox, uxWestcorGroupBox,
                                            uxPRIBETORGroupBox, uxInvestorsGroupBox, uxAlliantGroupBox, uxPendingCompletedGroupBox}
                box.Visible = False
            Next
            Select Case partner
                Case "FirstNational"
                    uxFirstNationalGroupBox.Visible = True
                Case "WestcorTitleSearch"
                    uxWestcorGroupBox.Visible = True
                Case "PRIBETOR"
                    uxPRIBETORGroupBox.Visible = True
                    ' The branch list and its label appear with the box but stay empty until
                    ' _branchesPRIBETORThread completes and binds branchesPRIBETOR.
                    uxBranchesPRIBETOR.Visible = True
                    RadLabel5.Visible = True
                Case "Investors"
                    ' Investors orders CPLs only; the offices and settlement providers came with the
                    ' sign-in (StartCplJackets).
                    uxInvestorsGroupBox.Visible = True
                    ' With the jacket mode hidden, the user can only use CPL mode for this
                    ' partner.
                    uxJacketsRadioButton.Visible = False
                    ' If the sign-in handed no response over, both drop-downs stay unbound and
                    ' empty.
                    If invResponse IsNot Nothing Then
                        settlementOffices = invResponse.lInvTitleSettlementProviderList
                        issuingOffices = invResponse.invTitleAvailableIssuingOfficeList
                        ' Display and value members are set before DataSource, so the first
                        ' binding already uses them; each name must match a property of the item
                        ' type in the bound list.
                        uxSettlementProvider.DisplayMember = "DisplayName"
                        uxSettlementProvider.ValueMember = "providerKey"
                        uxSettlementProvider.DataSource = settlementOffices
                        uxIssuingOffice.DisplayMember = "displayName"
                        uxIssuingOffice.ValueMember = "id"
                        uxIssuingOffice.DataSource = issuingOffices
                    End If
                ' Two partners share this box. Only the first loads the file's buyers and sellers
                ' here; the second fills the box through LoadTheFundOptions.
                Case "AlliantNational", "TheFundCPLJacket"
                    uxAlliantGroupBox.Visible = True
                    If partner = "AlliantNational" Then
                        Dim people As New BsInfoDAL(args(2), dbEngine)
                        ' The "B" and "S" codes pick the buyer rows and the seller rows of the
                        ' same file from one BsInfoDAL.
                        entBuyers = people.GetRecord(args(1).Trim, "B")
                        entSellers = people.GetRecord(args(1).Trim, "S")
                        uxBuyers.DisplayMember = "BSNAME"
                        uxBuyers.DataSource = entBuyers
                        uxSellers.DisplayMember = "BSNAME"
                        uxSellers.DataSource = entSellers
                    End If
                Case "GarbeTix"
                    ' GarbeTix's orders are listed as pending and completed, with their own
                    ' documents grid, in place of the orders and documents grids.
                    uxPendingCompletedGroupBox.Visible = True
                    ' The shared documents box is hidden because RunWorkerCompleted binds this
                    ' partner's own documents grid instead.
                    uxDocumentsGroupBox.Visible = False
                    uxCommitmentRadioButton.Visible = True
            End Select

            ' loading stays True through this call and the two after it, and is cleared only once
            ' the start-up mode change and address fill are done.
            uxCplRadioButton.ToggleState = ToggleState.On
            ' If the mode handler already started the documents worker, StartDocuments returns
            ' without starting it a second time.
            StartDocuments()
            ' The handler is called directly with this check box so its address line is filled
            ' from entccMaster whether or not its check state ever changes.
            UseCPLAddress_CheckStateChanged(uxInvestorUseCPL, EventArgs.Empty)
            loading = False
        End Using
    End Sub

    ''' <summary>
    ''' Closing is refused while a list worker runs, because its completion writes to this form's
    ''' grids.
    ''' </summary>
    Private Sub CplJackets_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing and FormClosing are both handled. Cancelling in either keeps the form open, and
        ' the user must close it again once the workers finish.
        If _cplJacketsOrdersThread.IsBusy OrElse _cplJacketDocumentsThread.IsBusy OrElse _cplJacketOrdersGarbeTix.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The same for the workers that load the partners' option lists.
    ''' </summary>
    Private Sub CplJackets_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' For example, if only the branch-list worker is still fetching, the close is refused even
        ' though the order and document workers are idle.
        If _optionsFirstNationalThread.IsBusy OrElse _optionsCaticThread.IsBusy OrElse _optionsWestcorThread.IsBusy OrElse
           _branchesPRIBETORThread.IsBusy OrElse _optionsAlliantNationalThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The credentials change only while no list worker runs; the form then closes with
    ''' credsChanged set, and StartCplJackets starts over with the new ones.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' If any list worker is busy, the click does nothing and no message is shown.
        If Not _cplJacketDocumentsThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy AndAlso Not _cplJacketOrdersGarbeTix.IsBusy Then
            ' The value returned replaces credsCollab before the close; credsChanged is what tells
            ' the caller to start over.
            credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, Me.partner)
            credsChanged = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists the orders again (GarbeTix's pending and completed ones, else the file's CPLs or
    ''' jackets) and the documents; a worker already running is left to finish.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        ' One worker fills both the pending and the completed lists, so both waiting bars start
        ' together. Other partners use the single orders worker.
        If partner = "GarbeTix" Then
            If Not _cplJacketOrdersGarbeTix.IsBusy Then
                uxPendingWaitingBar.Visible = True
                uxPendingWaitingBar.StartWaiting()
                uxCompletedWaitingBar.Visible = True
                uxCompletedWaitingBar.StartWaiting()
                _cplJacketOrdersGarbeTix.RunWorkerAsync()
            End If
        ElseIf Not _cplJacketsOrdersThread.IsBusy Then
            uxOrdersWaitingBar.Visible = True
            uxOrdersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If
        ' The documents are refreshed whichever order path ran; StartDocuments skips this if its
        ' worker is still running.
        StartDocuments()
    End Sub

    ''' <summary>
    ''' The waiting bar is chosen with the same partner test that RunWorkerCompleted uses, so the
    ''' bar started here is the one stopped there.
    ''' </summary>
    Private Sub StartDocuments()
        If _cplJacketDocumentsThread.IsBusy Then Exit Sub
        Dim bar As RadWaitingBar = If(partner = "GarbeTix", uxDocumentsGarbeTixWaitingBar, uxDocumentsWaitingBar)
        bar.Visible = True
        bar.StartWaiting()
        _cplJacketDocumentsThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The file's CPL and jacket documents: the cloud's list, or the archive folder's PDFs named
    ''' CPL_, CSL_, Jacket_ or Commitment_ (the first that the path holds gives the type).
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _cplJacketDocumentsThread.DoWork
        ' found starts empty, so docs becomes an empty list rather than Nothing when the folder is
        ' missing or no file matches.
        Dim found As New List(Of ccLink.tblDocument)
        If docsInCloud Then
            Using client As New ccLink.TelteNexClient
                found = client.GetCPLJacketDocumentsByCCMasterID(ccMasterId, clientId).ToList
            End Using
        Else
            ' args(2) is joined directly, so it must end in a backslash: a base of "D:\Data\"
            ' gives "D:\Data\ARCHIVE DOCUMENTS\" followed by the cleaned file name.
            Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
            If Directory.Exists(folder) Then
                For Each file As FileInfo In New DirectoryInfo(folder).GetFiles("*.pdf")
                    Dim type As String = Nothing
                    ' The prefixes are tried in order against the full path, and the first hit
                    ' wins: a file named "CPL_Jacket_1.pdf" is typed CPL, not PolicyJacket.
                    For Each prefix In {"CPL_", "CSL_", "Jacket_", "Commitment_"}
                        If file.FullName.Contains(prefix) Then
                            ' "Jacket_" maps to "PolicyJacket"; any other prefix loses its
                            ' underscore, so "Commitment_" becomes "Commitment".
                            type = If(prefix = "Jacket_", "PolicyJacket", prefix.TrimEnd("_"c))
                            Exit For
                        End If
                    Next
                    ' PDFs that carry none of the four prefixes are left out of the list.
                    If type IsNot Nothing Then
                        ' Local files have no cloud record, so DocumentID stays 0.
                        found.Add(New ccLink.tblDocument With {.Active = True, .CreatedDateTime = file.LastWriteTime, .DocType = type,
                                                              .DocumentID = 0, .DocumentName = file.Name, .FileSize = file.Length})
                    End If
                Next
            End If
        End If
        ' docs is written here on the worker thread and read by RunWorkerCompleted on the UI
        ' thread, sorted newest first.
        docs = found.OrderByDescending(Function(d) d.CreatedDateTime).ToList
    End Sub

    Private Sub _cplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketDocumentsThread.RunWorkerCompleted
        Dim grid As RadGridView = If(partner = "GarbeTix", uxDocumentsGarbeTixGridView, uxDocumentsGridView)
        Dim bar As RadWaitingBar = If(partner = "GarbeTix", uxDocumentsGarbeTixWaitingBar, uxDocumentsWaitingBar)
        ' The rebinding is wrapped in BeginUpdate and EndUpdate so the grid redraws once rather
        ' than at each change.
        grid.TableElement.BeginUpdate()
        ' The descriptors are cleared before the one below is added, so repeated refreshes do not
        ' stack duplicate sort descriptors.
        grid.SortDescriptors.Clear()
        grid.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", ListSortDirection.Descending))
        grid.EnableSorting = True
        grid.DataSource = docs
        ' The first row is made current only when there is one; with an empty list, ChildRows has
        ' no index 0.
        If docs.Count > 0 Then grid.ChildRows(0).IsCurrent = True
        grid.TableElement.EndUpdate()
        ' Columns are resized after EndUpdate, so the widths reflect the rows just bound.
        HelperFunctions.ResizeGridColumns(grid)
        bar.Visible = False
        bar.StopWaiting()
    End Sub

    ''' <summary>
    ''' GarbeTix's commitments, as its CPL and jacket modes: the pending and completed lists.
    ''' </summary>
    Private Sub uxCommitmentRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxCommitmentRadioButton.ToggleStateChanged
        ' ToggleStateChanged also fires when the button turns off; only the change to On relabels
        ' and reloads.
        If args.ToggleState <> ToggleState.On Then Exit Sub
        Me.uxPendingGroupBox.Text = "Pending Orders (Commitment)"
        Me.uxCompletedGroupBox.Text = "Completed Orders (Commitment)"
        ' Clicking refresh reuses its partner branch, which restarts the pending and completed
        ' worker and the documents worker.
        uxRefreshOrders.PerformClick()
        ' Each mode change resets all three fonts, so only the active mode's button stays bold.
        Me.uxCplRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxJacketsRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxCommitmentRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Text = "Get Commitment"
    End Sub

    Private Sub uxCommitmentRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxCommitmentRadioButton.ToggleStateChanging
        ' The mode switch is refused while the pending and completed worker runs, so a running
        ' load is not overtaken by a change of labels.
        args.Cancel = _cplJacketOrdersGarbeTix.IsBusy
    End Sub

    ''' <summary>
    ''' Checked shows the file's CPL name and address, unchecked the lender's, on one line (as
    ''' CplJacketsTRGC does); the Alliant and The Fund box and the Investors box each have one.
    ''' </summary>
    Private Sub UseCPLAddress_CheckStateChanged(sender As Object, e As EventArgs) Handles ckUseCPLAddress.CheckStateChanged, uxInvestorUseCPL.CheckStateChanged
        ' entccMaster is Nothing when the load's read failed, and the address line is then left as
        ' it was.
        If entccMaster Is Nothing Then Exit Sub
        Dim address As String
        With entccMaster
            If DirectCast(sender, RadCheckBox).Checked Then
                ' When the second street is empty it is skipped, so there is no double space: the
                ' line reads name, street, city, comma, state, zip.
                address = .CPLNAME & " " & .CPLSTRET1 & If(String.IsNullOrEmpty(.CPLSTRET2), "", " " & .CPLSTRET2) & " " & .CPLCITY & ", " & .CPLSTATE & " " & .CPLZIP
            Else
                address = .LENDNAME & " " & .LENDSTRET1 & If(String.IsNullOrEmpty(.LENDSTRET2), "", " " & .LENDSTRET2) & " " & .LENDCITY & ", " & .LENDSTATE & " " & .LENDZIP
            End If
        End With
        ' The sender decides which of the two address boxes gets the line.
        If sender Is ckUseCPLAddress Then uxCPLAddress.Text = address Else uxInvestorCPLAddress.Text = address
    End Sub

    ''' <summary>
    ''' Widens an open list to its widest item.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs) Handles ddlLenderClause.PopupOpened, uxAttorneys.PopupOpened,
            uxBranchesFirstNationalDropDown.PopupOpened, uxCPLJacketTypesAlliant.PopupOpened, uxCplPolicyTypesFirstNationalDropDown.PopupOpened,
            uxIssuingOffice.PopupOpened, uxOffices.PopupOpened, uxProductsInvestors.PopupOpened, uxSettlementProvider.PopupOpened, uxSignatory.PopupOpened
        ' Every drop-down listed in Handles is resized by the same helper when its popup opens.
        _widestOrderTypes = HelperFunctions.ResizeDropDownWindow(DirectCast(sender, RadDropDownList))
    End Sub

    ''' <summary>
    ''' The buyers and sellers are the file's; typed text is refused, the arrow keys move through
    ''' the names.
    ''' </summary>
    Private Sub uxBuyersSellers_KeyDown(sender As Object, e As KeyEventArgs) Handles uxBuyers.KeyDown, uxSellers.KeyDown
        ' Every key except Up and Down is suppressed, so no typed character reaches the list; a
        ' name is picked with the arrows or the mouse.
        If e.KeyCode <> Keys.Up AndAlso e.KeyCode <> Keys.Down Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Nothing is drawn over the panel: its controls draw themselves.
    ''' </summary>
    Private Sub uxControlPanel_Paint(sender As Object, e As PaintEventArgs) Handles uxControlPanel.Paint
    End Sub

    ''' <summary>
    ''' A click on the orders grid does nothing beyond selecting; its command cells act
    ''' (uxOrdersGridView_CommandCellClick).
    ''' </summary>
    Private Sub uxOrdersGridView_Click(sender As Object, e As EventArgs) Handles uxOrdersGridView.Click
    End Sub

    ''' <summary>
    ''' PRIBETOR's branches and property types, and for jackets its policy types and endorsement
    ''' categories; each list is fetched while it is empty.
    ''' </summary>
    Private Sub _branchesPRIBETORThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _branchesPRIBETORThread.DoWork
        ' MaxJsonLength is raised to its maximum so that long lists are not rejected by the
        ' serializer's size limit.
        Dim js As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
        ' The email is URI-escaped and the one query string is reused for all four calls.
        Dim query As String = "?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString
        Dim errors As New List(Of String)
        ' Each list is fetched only while it is Nothing or empty, so a later run reuses lists
        ' already loaded. A call that came back empty is tried again next time.
        If branchesPRIBETOR Is Nothing OrElse branchesPRIBETOR.Count = 0 Then
            Dim branches = js.Deserialize(Of PRIBETORBranchAgencyResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/GetPRIBETORBranches" & query))
            If branches IsNot Nothing AndAlso branches.hasErrors Then errors.Add(branches.errorDescription)
            ' If the response did not deserialize, the null-conditional sets the list to Nothing,
            ' and the next run fetches it again.
            branchesPRIBETOR = branches?.branchAgencyList
        End If
        If propertyTypesPRIBETOR Is Nothing OrElse propertyTypesPRIBETOR.Count = 0 Then
            Dim types = js.Deserialize(Of PRIBETORPropertyTypeResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/GetPRIBETORPropertyTypes" & query))
            If types IsNot Nothing AndAlso types.hasErrors Then errors.Add(types.errorDescription)
            propertyTypesPRIBETOR = types?.propertyTypeList
        End If
        ' The policy types and endorsement categories are fetched only in jacket mode; in CPL mode
        ' they keep whatever an earlier run loaded.
        If uxJacketsRadioButton.IsChecked Then
            If policyTypesPRIBETOR Is Nothing OrElse policyTypesPRIBETOR.Count = 0 Then
                Dim types = js.Deserialize(Of PRIBETORPolicyJacketTypesResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/GetPRIBETORPolicyJacketTypes" & query))
                ' These two response types report their errors in errorString, not in
                ' errorDescription.
                If types IsNot Nothing AndAlso types.hasErrors Then errors.Add(types.errorString)
                policyTypesPRIBETOR = types?.PRIBETORPolicyJacketTypes
            End If
            If endorsementsPRIBETOR Is Nothing OrElse endorsementsPRIBETOR.Count = 0 Then
                Dim categories = js.Deserialize(Of PRIBETOREndorsementCategoriesResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/GetPRIBETOREndorsementCategories" & query))
                If categories IsNot Nothing AndAlso categories.hasErrors Then errors.Add(categories.errorString)
                endorsementsPRIBETOR = categories?.EndorsementCategories
            End If
        End If
        ' Messages are joined with CRLF; String.Join of an empty list gives String.Empty, which
        ' the completion handler treats as success.
        e.Result = String.Join(vbCrLf, errors)
    End Sub

    Private Sub _branchesPRIBETORThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _branchesPRIBETORThread.RunWorkerCompleted
        ' The waiting bar is stopped before the error check, so it never keeps spinning after a
        ' failure.
        waitingBar.StopWaiting()
        waitingBar.Visible = False
        ' BackgroundWorker throws if Result is read while Error is set, so a failed run shows the
        ' exception and binds nothing.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Partial errors are shown but binding still goes on, so the lists that did load appear.
        If CStr(e.Result) <> String.Empty Then MsgBox(CStr(e.Result), MsgBoxStyle.Critical, Me.Text)
        uxBranchesPRIBETOR.DisplayMember = "Branch_Agency_Name"
        uxBranchesPRIBETOR.ValueMember = "Branch_Agency_Id"
        uxBranchesPRIBETOR.DataSource = branchesPRIBETOR
        uxPropertyTypesPRIBETOR.DisplayMember = "Property_Type_Desc"
        uxPropertyTypesPRIBETOR.ValueMember = "Property_Type_Id"
        uxPropertyTypesPRIBETOR.DataSource = propertyTypesPRIBETOR
        uxPolicyTypesPRIBETOR.DisplayMember = "Type_Short_Name"
        uxPolicyTypesPRIBETOR.ValueMember = "Policy_Jacket_Type_Id"
        uxPolicyTypesPRIBETOR.DataSource = policyTypesPRIBETOR
        ' The endorsement categories are bound straight to the grid, with its columns taken from
        ' the items.
        uxPRIBETOREndorsementGridView.DataSource = endorsementsPRIBETOR
    End Sub

    ''' <summary>
    ''' CATIC's coverage types for the picked jacket type.
    ''' </summary>
    Private Sub uxPolicyTypesCaticDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPolicyTypesCaticDropDown.SelectedIndexChanged
        ' The list is cleared first, so when nothing is selected the coverage drop-down is bound
        ' to Nothing and shows empty.
        coverageTypesCatic = Nothing
        If uxPolicyTypesCaticDropDown.SelectedItem IsNot Nothing Then
            ' This call runs synchronously on the UI thread, with the picked jacket type's value
            ' as jacketID.
            Dim json As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetCoverageTypes?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&jacketID=" & uxPolicyTypesCaticDropDown.SelectedValue)
            coverageTypesCatic = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}.Deserialize(Of List(Of XRefCoverageTypesDto))(json)
        End If
        uxCoverageTypesCaticDropDown.DisplayMember = "CoverageType"
        uxCoverageTypesCaticDropDown.ValueMember = "ID"
        uxCoverageTypesCaticDropDown.DataSource = coverageTypesCatic
    End Sub

    ''' <summary>
    ''' Investors: the products of the picked issuing office, and its default CPL coverage.
    ''' </summary>
    Private Sub uxIssuingOffice_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxIssuingOffice.SelectedIndexChanged
        investorsProducts = Nothing
        ' TryCast yields Nothing when there is no selection or the bound item is another type, and
        ' the products list is then cleared.
        Dim office = TryCast(uxIssuingOffice.SelectedItem?.DataBoundItem, TalveRiaAvailableissuingoffice)
        If office IsNot Nothing Then
            ' The default coverage is copied as soon as an office is picked, even if the products
            ' call then fails.
            uxCoverageAmountInvestors.Text = office.defaultCPLCoverageAmount.ToString
            Dim products = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}.Deserialize(Of InvestorsProductsResponse)(
                CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Investors/GetListOfProducts?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId.ToString & "&issuingOfficeValue=" & QueryValue(office.id)))
            ' On an error response the message is shown and investorsProducts stays Nothing, so
            ' the products drop-down is emptied.
            If products IsNot Nothing AndAlso products.hasErrors Then
                MsgBox(products.errorDescription, MsgBoxStyle.Critical, Me.Text)
            ElseIf products IsNot Nothing Then
                investorsProducts = products.lInvTitleGetproductsList
            End If
        End If
        uxProductsInvestors.DisplayMember = "productName"
        uxProductsInvestors.ValueMember = "productId"
        uxProductsInvestors.DataSource = investorsProducts
    End Sub

    ''' <summary>
    ''' Alliant National: an office's CPL types and lender clause, or its jacket types (in the
    ''' attorneys list, which jacket mode relabels) and signatories.
    ''' </summary>
    Private Sub uxOffices_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOffices.SelectedIndexChanged
        ' The second partner sharing this box fills uxOffices in LoadTheFundOptions, and selection
        ' changes for it stop here.
        If partner <> "AlliantNational" OrElse uxOffices.SelectedItem Is Nothing Then Exit Sub
        Dim js As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
        ' officeId is the picked office's SelectedValue and is appended to the same user, client
        ' and file query the other calls use.
        Dim query As String = "?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString & "&officeId=" & uxOffices.SelectedValue
        If uxCplRadioButton.IsChecked Then
            Dim office = js.Deserialize(Of ChangeCPLOfficeResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/ChangeCPLOffice" & query))
            ' On failure the handler stops after the message, so the lists bound for the
            ' previously picked office stay as they were.
            If office Is Nothing OrElse Not office.success Then
                MsgBox(office?.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            uxCPLJacketTypesAlliant.DisplayMember = "Value"
            uxCPLJacketTypesAlliant.ValueMember = "Key"
            uxCPLJacketTypesAlliant.DataSource = office.cplTypes?.ToList
            ' The lender clause list is rebuilt with at most one entry, the office's clause, and
            ' that entry is selected so the box shows it.
            ddlLenderClause.Items.Clear()
            If Not String.IsNullOrEmpty(office.lenderClause) Then ddlLenderClause.Items.Add(office.lenderClause)
            If ddlLenderClause.Items.Count > 0 Then ddlLenderClause.SelectedIndex = 0
        Else
            Dim office = js.Deserialize(Of ChangeJacketOfficeResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/ChangeJacketOffice" & query))
            If office Is Nothing OrElse Not office.success Then
                MsgBox(office?.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            uxAttorneys.DisplayMember = "Value"
            uxAttorneys.ValueMember = "Key"
            uxAttorneys.DataSource = office.policyTypesList?.ToList
            uxSignatory.DisplayMember = "Value"
            uxSignatory.ValueMember = "Key"
            uxSignatory.DataSource = office.signatoryList?.ToList
            ' The signatory list and its label become visible only after a jacket office has
            ' loaded successfully.
            uxSignatory.Visible = True
            lblSignatory.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Nothing depends on Alliant's CPL type until the order, which sends it (ValidateAlliant
    ''' requires one).
    ''' </summary>
    Private Sub uxCPLJacketTypesAlliant_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCPLJacketTypesAlliant.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The Fund (CplJacketsOther) orders through the Alliant box: its CPL branch offices, or its
    ''' jacket branches and policy types (in the attorneys list, relabelled), with the file's lender
    ''' clause. Called by the mode handlers, on the UI thread.
    ''' </summary>
    Private Sub LoadTheFundOptions()
        ' Unlike the office handler, this query carries no office, because the branches themselves
        ' are what is being fetched.
        Dim query As String = "?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString
        Dim cpl As Boolean = uxCplRadioButton.IsChecked
        ' The controls used only by the other partner sharing the box are hidden first.
        For Each c As Control In {uxSignatory, lblSignatory, uxCPLJacketTypesAlliant, lblCPLType, uxBuyers, uxBuyersLabel, uxSellers, uxSellersLabel}
            c.Visible = False
        Next
        ' The lender clause and CPL address controls show only in CPL mode, and the attorneys list
        ' shows only in jacket mode.
        For Each c As Control In {ddlLenderClause, lblLenderClause, ckUseCPLAddress, uxCPLAddress}
            c.Visible = cpl
        Next
        uxAttorneys.Visible = Not cpl
        lblAttorney.Visible = Not cpl
        ' The label is set to "Jacket Type:" in both modes, but it is visible only in jacket mode,
        ' where uxAttorneys holds the jacket types.
        lblAttorney.Text = "Jacket Type:"
        If cpl Then
            Dim branches = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TheFund.TheFundCPLBranchesAndOtherLocationsResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/TheFund/GetCPLBranches" & query))
            ' A failure is reported, but binding still goes ahead with whatever list came back, or
            ' Nothing if the response could not be read.
            If branches IsNot Nothing AndAlso Not branches.success Then MsgBox(branches.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            uxOffices.DisplayMember = "DisplayText"
            uxOffices.ValueMember = "Number"
            ' Any selection change this binding causes is ignored by
            ' uxOffices_SelectedIndexChanged, which acts only for the other partner.
            uxOffices.DataSource = branches?.theFundBranchList
            ddlLenderClause.Items.Clear()
            ' The lender clause comes from the file's LENDATTACH, trimmed, and the list is left
            ' empty when there is no record or the field is blank.
            If entccMaster IsNot Nothing AndAlso Not String.IsNullOrEmpty(entccMaster.LENDATTACH) Then ddlLenderClause.Items.Add(entccMaster.LENDATTACH.Trim)
            If ddlLenderClause.Items.Count > 0 Then ddlLenderClause.SelectedIndex = 0
            ' Checking the box runs UseCPLAddress_CheckStateChanged when the state changes, which
            ' puts the file's CPL name and address in uxCPLAddress.
            ckUseCPLAddress.Checked = True
        Else
            ' In jacket mode, one response carries both the branch addresses for uxOffices and the
            ' policy types for uxAttorneys.
            Dim branches = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TheFund.TheFundJacketBranchesResponse)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/TheFund/GetJacketBranches" & query))
            If branches IsNot Nothing AndAlso Not branches.success Then MsgBox(branches.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            uxOffices.DisplayMember = "Branch"
            uxOffices.ValueMember = "BranchNumber"
            uxOffices.DataSource = branches?.theFundJacketBranchAddressList
            uxAttorneys.DisplayMember = "Description"
            uxAttorneys.ValueMember = "Type"
            uxAttorneys.DataSource = branches?.theFundJacketPolicyTypesList
        End If
    End Sub

End Class
