' Loads title-order lists and per-partner ordering options for the CPL/Jacket/Commitment form,
' using background workers so the API calls run off the UI thread. Each worker's DoWork fills form
' fields such as pendingOrders, completedOrders and the cached type lists, and its
' RunWorkerCompleted binds those fields to grids or dropdowns and hides the waiting bars. The CPL
' and Jackets radio-button handlers tie this together: for the current partner they show or hide
' controls, then start the matching workers, each only when it is not already busy. Option lists
' are kept in fields between toggles and fetched again only while they are still empty.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Script.Serialization
Imports welteTix.ClosersDefaultsDAL
Imports welteTix.GetCPLJacketPackageDAL
Imports welteTix.GetCPLJacketPackageNCTIDAL
Imports welteTix.TiLendersDAL
Imports EASendMail
Imports Spire.Pdf.Lists
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' gets the Pending and Completed CPL, Jacket or Commitment orders from the BrariZa API
    ''' </summary>
    Private Sub _cplJacketOrdersGarbeTix_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketOrdersGarbeTix.DoWork
        ' Any exception is rethrown, so the BackgroundWorker hands it to RunWorkerCompleted as
        ' e.Error and it is reported there on the UI thread.
        Try
            ' Clear both lists first so that a failed call leaves the grids bound to Nothing
            ' rather than to the previous order type's lists.
            Me.pendingOrders = Nothing
            ' If the pending call succeeds and the completed call then throws, pendingOrders keeps
            ' its new list while completedOrders stays Nothing, so only the completed grid comes
            ' up empty.
            Me.completedOrders = Nothing
            ' Reused for both calls: it holds the pending-list JSON until the second Select
            ' assigns the completed-list JSON.
            Dim jsonReturn As String = String.Empty

            ' Create the serializer.
            Dim javaScriptSerializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            ' Select Case on the constant ToggleState.On runs the first Case whose radio button is
            ' currently On, so only the selected order type's endpoint is called.
            Select Case ToggleState.On
                Case Me.uxCplRadioButton.ToggleState
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetCPLPendingList?ccMasterID=" & ccMasterId.ToString, String.Empty)

                Case Me.uxJacketsRadioButton.ToggleState
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetJacketPendingList?ccMasterID=" & ccMasterId.ToString, String.Empty)
                Case Me.uxCommitmentRadioButton.ToggleState
                    ' The three branches differ only in the endpoint name; ccMasterId is passed as
                    ' the ccMasterID query value.
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetCommitmentPendingList?ccMasterID=" & ccMasterId.ToString, "")
            End Select

            ' The pending list is parsed into order-log rows, which the completion handler binds
            ' to the pending grid.
            pendingOrders = javaScriptSerializer.Deserialize(Of List(Of ccLink.tblGarbeTixOrderLog))(jsonReturn)

            ' The same radio-button selection chooses the matching completed-orders endpoint.
            Select Case ToggleState.On
                Case Me.uxCplRadioButton.ToggleState
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetCPLCompletedList?ccMasterID=" & ccMasterId.ToString, String.Empty)
                Case Me.uxJacketsRadioButton.ToggleState
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetJacketCompletedList?ccMasterID=" & ccMasterId.ToString, String.Empty)
                Case Me.uxCommitmentRadioButton.ToggleState
                    jsonReturn = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/GarbeTix/GetCommitmentCompletedList?ccMasterID=" & ccMasterId.ToString, "")
            End Select
            ' Both lists are only stored here; binding waits for RunWorkerCompleted, which runs on
            ' the UI thread.
            completedOrders = javaScriptSerializer.Deserialize(Of List(Of ccLink.tblGarbeTixOrderLog))(jsonReturn)

        Catch ex As Exception
            ' Rethrowing with a bare Throw keeps the original stack trace in e.Error.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether it succeeded or failed, so both grids are
    ''' rebound every time, to Nothing when a list was not loaded.
    ''' </summary>
    Private Sub _cplJacketOrdersGarbeTix_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketOrdersGarbeTix.RunWorkerCompleted

        ' BeginUpdate and EndUpdate wrap the sort change and the rebinding so the grid redraws
        ' once, not after every step.
        Me.uxPendingGridView.TableElement.BeginUpdate()

        Me.uxPendingGridView.SortDescriptors.Clear()
        ' Sorting by CreatedDateTime descending puts the newest order at the top of the grid.
        Me.uxPendingGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        Me.uxPendingGridView.EnableSorting = True

        ' A Nothing list binds an empty grid, so a failed load does not leave rows from an earlier
        ' order type.
        Me.uxPendingGridView.DataSource = pendingOrders

        If Me.pendingOrders IsNot Nothing AndAlso Me.pendingOrders.Count > 0 Then
            ' Makes the first row (after sorting, the newest order) current; the Count check keeps
            ' ChildRows(0) from being read on an empty grid.
            Me.uxPendingGridView.ChildRows(0).IsCurrent = True
        End If

        Me.uxPendingGridView.TableElement.EndUpdate()

        ' Columns are resized after EndUpdate, when the rows are in place, so widths fit the
        ' loaded data.
        HelperFunctions.ResizeGridColumns(Me.uxPendingGridView)

        Me.uxPendingWaitingBar.Visible = False
        ' Each grid has its own waiting bar; both were started together by the toggle handler
        ' before the worker ran.
        Me.uxPendingWaitingBar.StopWaiting()

        ' The completed grid is set up in the same steps as the pending grid.
        Me.uxCompletedGridView.TableElement.BeginUpdate()

        Me.uxCompletedGridView.SortDescriptors.Clear()
        Me.uxCompletedGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        Me.uxCompletedGridView.EnableSorting = True

        Me.uxCompletedGridView.DataSource = completedOrders
        If Me.completedOrders IsNot Nothing AndAlso Me.completedOrders.Count > 0 Then
            Me.uxCompletedGridView.ChildRows(0).IsCurrent = True
        End If

        Me.uxCompletedGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(Me.uxCompletedGridView)

        Me.uxCompletedWaitingBar.Visible = False
        Me.uxCompletedWaitingBar.StopWaiting()

        ' The error is shown only after both grids are rebound and their waiting bars stopped, so
        ' the form is never left waiting behind the message box.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the CATIC option lists that the completion handler binds to the dropdowns.
    ''' </summary>
    Private Sub _optionsCaticThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _optionsCaticThread.DoWork
        ' Create the serializer.
        Dim javaScriptSerializer As New JavaScriptSerializer With {
            .MaxJsonLength = Int32.MaxValue
        }

        ' Jacket mode needs jacket types and property types; every other mode, CPL or Commitment,
        ' needs only CPL types.
        If Me.uxJacketsRadioButton.ToggleState = ToggleState.On Then
            ' Cached: the call is made only while the list is Nothing or empty, so an empty answer
            ' is asked for again on the next toggle.
            If Me.policyTypesCatic Is Nothing OrElse Me.policyTypesCatic.Count = 0 Then

                Dim jsonReturn As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetCATICAvailableJacketTypes?emailAddress=" & HttpUtility.UrlEncode(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString, String.Empty)
                Me.policyTypesCatic = javaScriptSerializer.Deserialize(Of List(Of CATICJacketTypesWithDetails))(jsonReturn)
            End If
            If Me.propertyTypesCatic Is Nothing OrElse Me.propertyTypesCatic.Count = 0 Then
                'get Property Types
                Dim propertyJson As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetAllPropertyTypes?emailAddress=" & HttpUtility.UrlEncode(creds.userName) & "&ClientID=" & clientId.ToString, "")
                ' Property types are cached on their own, so a failed jacket-type call does not
                ' force them to be refetched.
                Me.propertyTypesCatic = javaScriptSerializer.Deserialize(Of List(Of XRefPropertyTypesDto))(propertyJson)
            End If
        Else
            ' CPL types are fetched with the user, client and file id and kept until they are
            ' cleared or empty.
            If Me.cplTypesCatic Is Nothing OrElse Me.cplTypesCatic.Count = 0 Then

                Dim jsonReturn As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/GetAvailableCPLTypes?emailAddress=" & HttpUtility.UrlEncode(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString, String.Empty)
                'latest CATIC CPL Types
                Me.cplTypesCatic = javaScriptSerializer.Deserialize(Of List(Of latestCATICAvailableCPLTypes))(jsonReturn)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds whichever lists the DoWork branch filled, taking the branch from the same radio-button
    ''' test.
    ''' </summary>
    Private Sub _optionsCaticThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _optionsCaticThread.RunWorkerCompleted
        If Me.uxJacketsRadioButton.ToggleState = ToggleState.On Then


            ' DisplayMember and ValueMember are set before DataSource, so the items are built with
            ' the jacket name as text and the jacket id as value.
            Me.uxPolicyTypesCaticDropDown.DisplayMember = "jacketName"
            Me.uxPolicyTypesCaticDropDown.ValueMember = "jacketID"
            Me.uxPolicyTypesCaticDropDown.DataSource = Me.policyTypesCatic

            'Property Types
            Me.uxPropertyTypesCaticDropDown.DisplayMember = "PropertyType"
            Me.uxPropertyTypesCaticDropDown.ValueMember = "ID"
            ' Property types show their PropertyType text and return their ID.
            Me.uxPropertyTypesCaticDropDown.DataSource = Me.propertyTypesCatic
        Else
            Me.uxCPLTypesCaticDropDown.DisplayMember = "ICLTypeName"
            Me.uxCPLTypesCaticDropDown.ValueMember = "ICLTypeId"
            ' CPL types show ICLTypeName and return ICLTypeId.
            Me.uxCPLTypesCaticDropDown.DataSource = Me.cplTypesCatic
        End If
        ' The shared waiting bar is stopped here even when the Jackets toggle started this worker
        ' without showing it.
        Me.waitingBar.StopWaiting()
        Me.waitingBar.Visible = False
    End Sub


    ''' <summary>
    ''' Fetches the FirstNational prerequisites (branches, policy types, letter types) once per
    ''' form, while optionsFirstNational is still Nothing.
    ''' </summary>
    Private Sub _optionsFirstNationalThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _optionsFirstNationalThread.DoWork
        ' Create the serializer.
        Dim javaScriptSerializer As New JavaScriptSerializer With {
            .MaxJsonLength = Int32.MaxValue
        }
        ' Once a result has been stored, later toggles reuse it and make no new call.
        If optionsFirstNational Is Nothing Then
            ' The user name is escaped with Uri.EscapeDataString, and args(1), trimmed and
            ' URL-encoded, is sent as the file number.
            Dim jsonReturn As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/FirstNational/getFNTIPreRequisites?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&fileNumber=" & HttpUtility.UrlEncode(args(1).Trim), String.Empty)
            ' The whole prerequisites answer is parsed into one object, including its Errors text,
            ' which the completion handler checks.
            optionsFirstNational = javaScriptSerializer.Deserialize(Of ReturnPreRequisitesClass)(jsonReturn)
        End If

    End Sub
    ''' <summary>
    ''' Turns the prerequisites into dropdown lists, or reports the worker exception or the API's
    ''' error text.
    ''' </summary>
    Private Sub _optionsFirstNationalThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _optionsFirstNationalThread.RunWorkerCompleted
        ' A missing result with no exception stops the waiting bar silently; only a worker
        ' exception is shown to the user.
        If e.Error IsNot Nothing OrElse optionsFirstNational Is Nothing Then
            Me.waitingBar.StopWaiting()
            Me.waitingBar.Visible = False
            If e.Error IsNot Nothing Then MessageBox.Show(e.Error.Message)
            Return
        End If
        ' The waiting bar is stopped on both the success and the error path.
        If optionsFirstNational.Errors = String.Empty Then
            ' key and value gather one code/name pair at a time as the flat lists below are
            ' walked.
            Dim value As String = String.Empty
            Dim key As String = String.Empty
            ' On this success path the waiting bar is stopped before the lists are built.
            Me.waitingBar.StopWaiting()
            Me.waitingBar.Visible = False
            'Next step should be getting the options list from First National
            If Me.branchesFirstNational Is Nothing OrElse Me.branchesFirstNational.Count = 0 Then
                ' Each branch comes as two entries: one named BranchOfficeCode holding the code
                ' and one named BranchOfficeName holding the name; entries with any other name are
                ' skipped.
                For Each code As BranchOfficeCodeClass In optionsFirstNational.BranchOfficeCodeList
                    If code.BranchOfficeName = "BranchOfficeCode" Then
                        ' A second code entry before any name entry overwrites the first code, so
                        ' only the last code seen is paired with the next name.
                        key = code.BranchOfficeValue
                    End If
                    If code.BranchOfficeName = "BranchOfficeName" Then
                        value = code.BranchOfficeValue
                    End If
                    ' The pair is added once both halves are set, whichever came first: for
                    ' example entries Code 01 then Name Main add (Main, 01), and both holders are
                    ' reset for the next branch.
                    If key <> String.Empty AndAlso value <> String.Empty Then
                        ' The name goes in as the collection's key and the code as its value.
                        Me.branchesFirstNational.Add(value, key)
                        value = String.Empty
                        key = String.Empty
                    End If
                Next

                ' Because the name is the key, DisplayMember key shows branch names and
                ' ValueMember value returns their codes.
                Me.uxBranchesFirstNationalDropDown.DisplayMember = "key"
                Me.uxBranchesFirstNationalDropDown.ValueMember = "value"
                Me.uxBranchesFirstNationalDropDown.DataSource = Me.branchesFirstNational
            End If

            ' Policy types are built from PolicyTypeCode/PolicyTypeName pairs in the same way;
            ' they are bound to the shared dropdown below only in jacket mode.
            If Me.policyTypesFirstNational Is Nothing OrElse Me.policyTypesFirstNational.Count = 0 Then
                ' The holders are cleared so a half-finished pair from the branch list cannot join
                ' a policy-type entry.
                value = String.Empty
                key = String.Empty
                For Each code As PolicyTypeCodeClass In optionsFirstNational.PolicyTypeCodeList
                    If code.PolicyTypeName = "PolicyTypeCode" Then
                        key = code.PolicyTypeValue
                    End If
                    If code.PolicyTypeName = "PolicyTypeName" Then
                        value = code.PolicyTypeValue
                    End If
                    If key <> String.Empty AndAlso value <> String.Empty Then
                        Me.policyTypesFirstNational.Add(value, key)
                        value = String.Empty
                        key = String.Empty
                    End If
                Next

            End If
            ' Letter types, the CPL choices, are paired from LetterTypeCode/LetterTypeName entries
            ' in the same way.
            If Me.cplTypesFirstNational Is Nothing OrElse Me.cplTypesFirstNational.Count = 0 Then
                value = String.Empty
                key = String.Empty
                For Each code As LetterTypeCodeClass In optionsFirstNational.LetterTypeeCodeList
                    If code.LetterTypeName = "LetterTypeCode" Then
                        key = code.LetterTypeValue
                    End If
                    If code.LetterTypeName = "LetterTypeName" Then
                        value = code.LetterTypeValue
                    End If
                    If key <> String.Empty AndAlso value <> String.Empty Then
                        Me.cplTypesFirstNational.Add(value, key)
                        value = String.Empty
                        key = String.Empty
                    End If
                Next
            End If
            ' One dropdown serves both modes: CPL mode shows letter types and jacket mode shows
            ' policy types; in Commitment mode neither branch runs and the dropdown keeps its
            ' current list.
            If Me.uxCplRadioButton.ToggleState = ToggleState.On Then
                Me.uxCplPolicyTypesFirstNationalDropDown.DisplayMember = "key"
                Me.uxCplPolicyTypesFirstNationalDropDown.ValueMember = "value"
                Me.uxCplPolicyTypesFirstNationalDropDown.DataSource = Me.cplTypesFirstNational
            ElseIf Me.uxJacketsRadioButton.ToggleState = ToggleState.On Then
                Me.uxCplPolicyTypesFirstNationalDropDown.DisplayMember = "key"
                Me.uxCplPolicyTypesFirstNationalDropDown.ValueMember = "value"
                Me.uxCplPolicyTypesFirstNationalDropDown.DataSource = Me.policyTypesFirstNational
            End If
        Else
            ' A non-empty Errors text from the API is shown as is, and no list is built or
            ' rebound.
            Me.waitingBar.StopWaiting()
            Me.waitingBar.Visible = False
            MessageBox.Show(optionsFirstNational.Errors)
        End If

    End Sub

    ''' <summary>
    ''' Fires on both the On and Off events; the per-partner setup runs only when CPL is switched
    ''' On.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxCplRadioButton.ToggleStateChanged
        If args.ToggleState = ToggleState.On Then
            ' partner picks which controls are shown and which workers start; each worker is
            ' started only when IsBusy is False, since RunWorkerAsync throws if the worker is
            ' still running.
            Select Case partner
                Case "FirstNational"
                    ' For FirstNational the Void column is hidden for CPLs and shown again by the
                    ' Jackets handler.
                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = False
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If

                    ' The options worker binds the CPL letter types when it completes, because by
                    ' then the CPL button is On.
                    If Not _optionsFirstNationalThread.IsBusy Then
                        Me.waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._optionsFirstNationalThread.RunWorkerAsync()
                    End If
                Case "GarbeTix"
                    ' GarbeTix uses separate pending and completed grids, so it uses its own
                    ' worker and its own waiting bars rather than the shared orders grid.
                    Me.uxPendingGroupBox.Text = "Pending Orders (CPL)"
                    Me.uxCompletedGroupBox.Text = "Completed Orders (CPL)"
                    'Get data from the BrariZa API
                    If Not Me._cplJacketOrdersGarbeTix.IsBusy Then
                        Me.uxPendingWaitingBar.Visible = True
                        Me.uxPendingWaitingBar.StartWaiting()
                        Me.uxCompletedWaitingBar.Visible = True
                        Me.uxCompletedWaitingBar.StartWaiting()
                        Me._cplJacketOrdersGarbeTix.RunWorkerAsync()
                    End If
                Case "CATIC"
                    ' CATIC CPLs use the CPL group box, and their orders can be revised and
                    ' resubmitted but not voided.
                    Me.uxCaticCplGroupBox.Visible = True
                    Me.uxCaticPolicyGroupBox.Visible = False
                    Me.uxDocumentsGroupBox.Visible = True
                    Me.uxOrdersGridView.Columns.Item("Revise").IsVisible = True
                    Me.uxOrdersGridView.Columns.Item("Resubmit").IsVisible = True

                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = False

                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ' Its DoWork sees Jackets Off and so fetches CPL types only.
                    If Not Me._optionsCaticThread.IsBusy Then
                        waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._optionsCaticThread.RunWorkerAsync()
                    End If

                Case "WestcorTitleSearch"
                    Me.uxGetCplJacket.Enabled = True
                    ' Westcor shares one type dropdown between modes; only the label text says
                    ' which list it holds.
                    uxCplTypesWestcorLabel.Text = "CPL Types:"
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not Me._optionsWestcorThread.IsBusy Then
                        waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._optionsWestcorThread.RunWorkerAsync()
                    End If

                    ckWCUseCPLAddress.Visible = True
                    uxWCCPLAddress.Visible = True
                    ' The checkbox handler is called directly, with Nothing as its event args, so
                    ' the address box is filled as soon as it is shown; the handler does not read
                    ' those args.
                    ckWCUseCPLAddress_ToggleStateChanged(ckWCUseCPLAddress, Nothing)

                Case "PRIBETOR"
                    ' PRIBETOR CPLs use property types and hide the endorsement grid and
                    ' policy-type controls, the reverse of jacket mode.
                    Me.uxPRIBETOREndorsementGridView.Visible = False
                    uxPropertyTypesPRIBETOR.Visible = True
                    uxPropertyTypesPRIBETORLabel.Visible = True
                    Me.uxPolicyTypesPRIBETOR.Visible = False
                    Me.uxPolicyTypesPRIBETORLabel.Visible = False
                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not Me._branchesPRIBETORThread.IsBusy Then
                        Me.waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._branchesPRIBETORThread.RunWorkerAsync()
                    End If

                Case "AlliantNational"
                    ' CP-793 Added these controls 
                    Me.ckUseCPLAddress.Visible = True
                    Me.uxCPLAddress.Visible = True
                    Me.uxSignatory.Visible = False
                    Me.lblSignatory.Visible = False
                    Me.ddlLenderClause.Visible = True
                    Me.lblLenderClause.Visible = True

                    Me.uxBuyersLabel.Visible = True
                    Me.uxBuyers.Visible = True
                    Me.uxSellersLabel.Visible = True
                    Me.uxSellers.Visible = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ' This worker uses its own rdLoading indicator instead of the shared waiting
                    ' bar.
                    If Not Me._optionsAlliantNationalThread.IsBusy Then
                        Me.rdLoading.Visible = True
                        Me.rdLoading.StartWaiting()
                        Me._optionsAlliantNationalThread.RunWorkerAsync()
                    End If
                Case "Investors"
                    ' Investors' CPLs (its only orders): the xml column shows an order's request
                    ' and response; the products follow the issuing office picked at Load.
                    Me.uxOrdersGridView.Columns.Item("xml").IsVisible = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                Case "TheFundCPLJacket"
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ' The Fund's options are loaded on the UI thread here, not through a worker.
                    LoadTheFundOptions()

            End Select

            ' Only the selected mode's button is drawn bold; the other two are reset to the
            ' regular font.
            Me.uxJacketsRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            Me.uxCommitmentRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            Me.uxCplRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)

            ' The action button's text follows the selected mode.
            Me.uxGetCplJacket.Text = "Get CPL"

        End If
        ' This runs on every toggle event, including the Off event of the button being left.
        ' FirstNational and PRIBETOR both share this dropdown and select its first item whenever it
        ' has any.
        Select Case partner
            ' Items.Count is checked first, so SelectedIndex is set only when the dropdown has
            ' items.
            Case "FirstNational", "PRIBETOR"
                If Me.uxCplPolicyTypesFirstNationalDropDown.Items.Count > 0 Then
                    Me.uxCplPolicyTypesFirstNationalDropDown.SelectedIndex = 0
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the CPL handler for jacket orders; again only the On event runs the per-partner
    ''' setup.
    ''' </summary>
    Private Sub uxJacketRadioButton_ToggleStateChanged(sender As Object, args1 As StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If args1.ToggleState = ToggleState.On Then
            Select Case partner
                Case "FirstNational"
                    ' FirstNational jackets can be voided, so the Void column is shown.
                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If

                    Me.uxCplPolicyTypesFirstNationalDropDown.DisplayMember = "key"
                    Me.uxCplPolicyTypesFirstNationalDropDown.ValueMember = "value"
                    ' Binds the policy-type list filled when the FirstNational options worker
                    ' completed; this handler does not start that worker.
                    Me.uxCplPolicyTypesFirstNationalDropDown.DataSource = Me.policyTypesFirstNational

                Case "GarbeTix"
                    ' The GarbeTix DoWork reads the Jackets button and so loads the jacket pending
                    ' and completed lists.
                    Me.uxPendingGroupBox.Text = "Pending Orders (Jackets)"
                    Me.uxCompletedGroupBox.Text = "Completed Orders (Jackets)"
                    'Get data from the BrariZa API
                    If Not Me._cplJacketOrdersGarbeTix.IsBusy Then
                        Me.uxPendingWaitingBar.Visible = True
                        Me.uxPendingWaitingBar.StartWaiting()
                        Me.uxCompletedWaitingBar.Visible = True
                        Me.uxCompletedWaitingBar.StartWaiting()
                        Me._cplJacketOrdersGarbeTix.RunWorkerAsync()
                    End If
                Case "CATIC"
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ' CATIC jackets cannot be revised or resubmitted but can be voided, the
                    ' reverse of CATIC CPLs.
                    Me.uxOrdersGridView.Columns.Item("Revise").IsVisible = False
                    Me.uxOrdersGridView.Columns.Item("Resubmit").IsVisible = False

                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = True


                    Me.uxCaticCplGroupBox.Visible = False
                    Me.uxCaticPolicyGroupBox.Visible = True
                    Me.uxDocumentsGroupBox.Visible = True
                    'CP-772
                    Me.uxCoverageAmountCatic.Text = "0"
                    If Not Me._optionsCaticThread.IsBusy Then
                        ' Started without showing the waiting bar; its DoWork sees Jackets On and
                        ' fetches jacket and property types when they are not yet cached.
                        Me._optionsCaticThread.RunWorkerAsync()
                    End If

                Case "WestcorTitleSearch"
                    ' The button is enabled first, so the reissue check below is the only thing
                    ' that can leave it disabled.
                    Me.uxGetCplJacket.Enabled = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ' The same Westcor dropdown now holds policy jacket types, so the label is
                    ' changed to match.
                    uxCplTypesWestcorLabel.Text = "Policy Jacket Types:"
                    'BT-708: Use CPL Address is hidden for Westcor jackets.
                    ckWCUseCPLAddress.Visible = False
                    uxWCCPLAddress.Visible = False

                    If Not Me._optionsWestcorThread.IsBusy Then
                        waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._optionsWestcorThread.RunWorkerAsync()
                    End If

                    ' The lender record for file number args(1) is read again on every jacket
                    ' toggle, so changes made on the premium screen are picked up.
                    entTiLender = (New TiLendersDAL(args(2), dbEngine)).GetRecord(args(1).Trim)

                    'CP-695 Adding checks to disable the Jacket button if the policy is a reissue and the Reissue age is missing or zero
                    If entTiLender IsNot Nothing AndAlso entTiLender.REISSUEAMT.HasValue AndAlso entTiLender.REISSUEAMT > 0 AndAlso (Not entTiLender.REISSUEYRS.HasValue OrElse entTiLender.REISSUEYRS <= 0) Then
                        ' The message appears each time Jackets is selected while the age is still
                        ' missing.
                        MsgBox("Reissue Policy Age is required. Please enter Reissue age in Premium screen before ordering Jackets.", MsgBoxStyle.Critical, "Reissue Policy")
                        Me.uxGetCplJacket.Enabled = False
                    End If

                Case "PRIBETOR"
                    ' PRIBETOR jackets show the endorsement grid and policy types and hide the
                    ' property-type controls.
                    Me.uxPRIBETOREndorsementGridView.Visible = True
                    uxPropertyTypesPRIBETOR.Visible = False
                    uxPropertyTypesPRIBETORLabel.Visible = False
                    Me.uxPolicyTypesPRIBETOR.Visible = True
                    Me.uxPolicyTypesPRIBETORLabel.Visible = True
                    Me.uxOrdersGridView.Columns.Item("Void").IsVisible = True
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not Me._branchesPRIBETORThread.IsBusy Then
                        Me.waitingBar.StartWaiting()
                        Me.waitingBar.Visible = True
                        Me._branchesPRIBETORThread.RunWorkerAsync()
                    End If
                Case "AlliantNational"
                    ' AlliantNational jackets hide the buyer and seller fields shown for CPLs.
                    Me.uxBuyersLabel.Visible = False
                    Me.uxBuyers.Visible = False
                    Me.uxSellersLabel.Visible = False
                    Me.uxSellers.Visible = False
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not Me._optionsAlliantNationalThread.IsBusy Then
                        ' Started without the rdLoading indicator that the CPL handler shows.
                        Me._optionsAlliantNationalThread.RunWorkerAsync()
                    End If
                Case "TheFundCPLJacket"
                    If Not Me._cplJacketsOrdersThread.IsBusy Then
                        Me.uxOrdersWaitingBar.Visible = True
                        Me.uxOrdersWaitingBar.StartWaiting()
                        Me._cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    LoadTheFundOptions()

            End Select

            Me.uxCplRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            Me.uxCommitmentRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            ' The Jackets button is bolded and the other two are reset to the regular font.
            Me.uxJacketsRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)

            ' The action button now reads as a policy-jacket order.
            Me.uxGetCplJacket.Text = "Get Policy Jacket"

        End If

        ' Runs on both the On and Off events, like the CPL handler's tail, so the shared dropdown
        ' selects its first item whenever it has any.
        Select Case partner
            Case "FirstNational", "PRIBETOR"
                If Me.uxCplPolicyTypesFirstNationalDropDown.Items.Count > 0 Then
                    Me.uxCplPolicyTypesFirstNationalDropDown.SelectedIndex = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A checked box shows the file's CPL address and an unchecked box the lender's address. The
    ''' file record is read on first use.
    ''' </summary>
    Private Sub ckWCUseCPLAddress_ToggleStateChanged(sender As Object, e As StateChangedEventArgs) Handles ckWCUseCPLAddress.ToggleStateChanged
        ' The file record is read from the database on first use and reused on later toggles.
        If entccMaster Is Nothing Then entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).Trim)
        ' If no record exists for the file, the address box keeps whatever text it already had.
        If entccMaster Is Nothing Then Exit Sub
        If ckWCUseCPLAddress.Checked Then
            ' The name goes on the first line, with the address built from the CPL street, city,
            ' state and zip fields below it.
            uxWCCPLAddress.Text = entccMaster.CPLNAME + vbNewLine + MakeAddress(entccMaster.CPLSTRET1, entccMaster.CPLSTRET2, entccMaster.CPLCITY, entccMaster.CPLSTATE, entccMaster.CPLZIP)
        Else
            ' Unchecked uses the lender's name and the lender address fields in the same layout.
            uxWCCPLAddress.Text = entccMaster.LENDNAME + vbNewLine + MakeAddress(entccMaster.LENDSTRET1, entccMaster.LENDSTRET2, entccMaster.LENDCITY, entccMaster.LENDSTATE, entccMaster.LENDZIP)
        End If
    End Sub

End Class
