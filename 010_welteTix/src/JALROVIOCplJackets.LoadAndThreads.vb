' Drives the CPL, Jackets and UWR screens of this form: Load reads the file's master and property
' records, fills the header and closing date, then starts the orders, documents and firm/office
' BackgroundWorkers. The three radio buttons each lay out their panels and restart the workers,
' and a shared ToggleStateChanging handler refuses a switch while any of those workers runs. Each
' DoWork fills a shared field (orders, uwrOrders, docs) or e.Result, and the matching
' RunWorkerCompleted binds it on the UI thread by reading which button is checked. bLoading is
' raised while Load and the type bindings run so other handlers can tell that the form is filling
' itself.
Imports System.ComponentModel

Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class JALROVIOCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' bLoading stays True for the whole handler, so the CPL toggle handler (which checks it before
    ''' starting the initialize worker) does nothing beyond layout and the orders/documents workers
    ''' while Load sets the radio button below.
    ''' </summary>
    Private Sub JALROVIOCplJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        bLoading = True
        ' args(1) is the file key used for every record lookup and for the archive folder name;
        ' args(2) is the data path given to each DAL and used as the archive folder prefix.
        Me.Text = "Services Gateway - CPLs & Jackets - " & args(1).Trim
        ' credsCollab is only dereferenced in the Else branch below, which runs only when the
        ' button is visible, i.e. when credsCollab exists.
        btnCredentials.Visible = credsCollab IsNot Nothing
        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        s.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Both records are read synchronously before any worker starts because the rest of Load
        ' and the workers' handlers read their fields.
        ccm = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1))
        prop = New PropertyDAL(args(2), dbEngine).GetRecord(args(1), 1)

        ' Only a missing property record returns here; a record whose state is empty shows the
        ' message, requests Close and then continues to the master-record check.
        If prop Is Nothing OrElse prop.PROPSTATE = String.Empty Then
            MsgBox("Property not found. ")
            Me.Close()
            If prop Is Nothing Then
                bLoading = False
                Exit Sub
            End If
        End If
        ' Without the file's own record there is nothing to fill or order from either.
        If ccm Is Nothing Then
            MsgBox("File not found. ")
            Me.Close()
            bLoading = False
            Exit Sub
        End If

        ' propertyState holds state initials; it decides the South Carolina closing-date case
        ' below and is sent as propState in the type requests.
        propertyState = StateRoutinesClass.StateNameToInitials(prop.PROPSTATE)

        ' Calls the toggle handler directly with no event args so the form reflects the checkbox's
        ' starting state without waiting for a user click.
        UseCPLAddress_ToggleStateChanged(ckUseCPLAddress, Nothing)

        txtVestedBorrowers.Text = ccm.BNAMESJOIN

        ' The red asterisk marks the closing date as required; the SC branch below rewrites the
        ' label without it.
        lblClosingDate.Text = "<html>Closing Date:<color=Red>*</html>"

        ' Example: a stored close date is shown as is; with none and state SC the picker is
        ' cleared; otherwise today plus two days, so loading on the 10th shows the 12th.
        If ccm IsNot Nothing AndAlso ccm.CLOSEDATE.HasValue Then
            uxClosingDate.Value = ccm.CLOSEDATE.Value
        ElseIf propertyState = "SC" Then ' for S.C. no closing date
            uxClosingDate.NullableValue = Date.MinValue
            uxClosingDate.SetToNullValue()
            lblClosingDate.Text = "<html>Closing Date:</html>"
        Else
            uxClosingDate.Value = Date.Now.AddDays(2)
        End If

        txtLoanNum.Text = ccm.LOANNO

        ' If this changes the toggle state it raises uxCplRadioButton_ToggleStateChanged, which
        ' may already start the orders and documents workers; the IsBusy checks below then skip
        ' the ones already running.
        uxCplRadioButton.CheckState = Windows.Forms.CheckState.Checked

        btnClearSecondParty.Visible = False
        btnClearAttorney.Visible = False


        ' A BackgroundWorker throws InvalidOperationException if RunWorkerAsync is called while it
        ' is busy, so every start in this form is guarded by IsBusy.
        If Not _cplJacketsOrdersThread.IsBusy Then
            uxOrdersWaitingBar.Visible = True
            uxOrdersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If
        If Not _cplJacketDocumentsThread.IsBusy Then
            uxDocsWaitingBar.Visible = True
            uxDocsWaitingBar.StartWaiting()
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If

        If Not _loadFirmOfficeThread.IsBusy Then
            uxInitializeWaitingBar.Visible = True
            uxInitializeWaitingBar.StartWaiting()

            ' The string "0" reaches that worker's DoWork as e.Argument.
            _loadFirmOfficeThread.RunWorkerAsync("0")

        End If
        ' RunWorkerAsync returns at once, so the completion handlers run later on the UI thread,
        ' after bLoading is already False.
        bLoading = False

    End Sub

    ''' <summary>
    ''' Picks the type request by the checked button and leaves e.Result as Nothing when the needed
    ''' selections are missing; exceptions are caught and shown here, so the completion handler then
    ''' also sees a Nothing result and skips binding.
    ''' </summary>
    Private Sub _cplInitializeThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _cplInitializeThread.DoWork
        Try

            If uxCplRadioButton.IsChecked Then


                ' CPL types need both an office and an underwriter selected.
                If uxOffice.SelectedItem IsNot Nothing AndAlso uxUnderwriter.SelectedItem IsNot Nothing Then
                    ' The anonymous object is serialized with Json.NET, so its property names
                    ' become the JSON field names the endpoint receives; renaming one changes the
                    ' request.
                    Dim req = New With {.OfficeID = uxOffice.SelectedItem.Value, .UWCode = uxUnderwriter.SelectedItem.Value, .propState = propertyState, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
                    e.Result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JALROVIOOfficesresponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetCPLTypes", Newtonsoft.Json.JsonConvert.SerializeObject(req)))
                End If
            ElseIf uxJacketsRadioButton.IsChecked Then

                ' For jackets the office must be selected and its value must not be -1.
                If uxOffice.SelectedItem IsNot Nothing AndAlso uxOffice.SelectedItem.Value <> -1 Then

                    Dim req = New With {.OfficeID = uxOffice.SelectedItem.Value, .propState = propertyState, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName, .UWCode = uxUnderwriter.SelectedItem.Value}
                    e.Result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FATICCPLJacketTypes)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetJacketTypes", Newtonsoft.Json.JsonConvert.SerializeObject(req)))

                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Radio changes are cancelled while this worker is busy, so the button checked here is the one
    ''' DoWork saw, which keeps each cast matched to the type DoWork produced.
    ''' </summary>
    Private Sub _cplInitializeThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplInitializeThread.RunWorkerCompleted

        If Not e.Result Is Nothing Then
            If uxCplRadioButton.IsChecked Then

                bLoading = True
                ' The cast type must match the type DoWork deserialized for the same button:
                ' JALROVIOOfficesresponse for CPL and FATICCPLJacketTypes for Jackets.
                Dim CPLTypes As JALROVIOOfficesresponse = CType(e.Result, JALROVIOOfficesresponse)
                'populate lender types
                uxLetterType.DataSource = Nothing

                If CPLTypes.success Then
                    uxLetterType.DisplayMember = "Description"
                    uxLetterType.ValueMember = "TypeId"
                    uxLetterType.DataSource = CPLTypes.CPlTypes
                    ' The lender list comes from the same response as the CPL types and replaces
                    ' any earlier list.
                    myLenders = CPLTypes.myLenders
                Else
                    MsgBox("Error getting CPL Types -" & System.Environment.NewLine & CPLTypes.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                End If
                bLoading = False

            ElseIf uxJacketsRadioButton.IsChecked Then
                bLoading = True
                Try
                    Dim jacketTypes As FATICCPLJacketTypes = CType(e.Result, FATICCPLJacketTypes)
                    'populate jacket types
                    If jacketTypes.success Then
                        uxJacketTypes.DisplayMember = "Description"
                        uxJacketTypes.ValueMember = "TypeId"
                        uxJacketTypes.DataSource = jacketTypes.types

                    Else
                        MsgBox(jacketTypes.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                    End If
                Catch ex As Exception
                    MsgBox("Exception " & ex.Message)
                End Try

                bLoading = False
            End If
        End If


        ' The waiting bar is stopped and hidden whether or not a result arrived.
        If uxInitializeWaitingBar.Visible = True Then
            uxInitializeWaitingBar.Visible = False
            uxInitializeWaitingBar.StopWaiting()
        End If


        uxInitializeWaitingBar.StopWaiting()
        uxInitializeWaitingBar.Visible = False

    End Sub
    ''' <summary>
    ''' One handler serves all three mode buttons: it cancels any switch while the orders, documents
    ''' or initialize worker runs, because those workers read the radio state in DoWork and their
    ''' completion handlers interpret the shared results by the checked button.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxCplRadioButton.ToggleStateChanging, uxJacketsRadioButton.ToggleStateChanging, uxUWR.ToggleStateChanging
        If _cplJacketsOrdersThread.IsBusy OrElse _cplJacketDocumentsThread.IsBusy OrElse _cplInitializeThread.IsBusy Then
            args.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the CPL type request synchronously on the UI thread: checked sends propState "MO",
    ''' unchecked restores the property's own state, and both then rebind the letter types.
    ''' </summary>
    Private Sub ckMissouriCPL_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckMissouriCPL.ToggleStateChanged
        If ckMissouriCPL.Checked Then
            ' Like the CPL request in DoWork but without its selection checks, so an office and an
            ' underwriter must be selected before this box is toggled.
            Dim req = New With {.OfficeID = uxOffice.SelectedItem.Value, .UWCode = uxUnderwriter.SelectedItem.Value, .propState = "MO", .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
            Dim CPLTypes As JALROVIOOfficesresponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JALROVIOOfficesresponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetCPLTypes", Newtonsoft.Json.JsonConvert.SerializeObject(req)))

            'populate lender types
            uxLetterType.DataSource = Nothing

            If CPLTypes.success Then
                uxLetterType.DisplayMember = "Description"
                uxLetterType.ValueMember = "TypeId"
                uxLetterType.DataSource = CPLTypes.CPlTypes
                myLenders = CPLTypes.myLenders
            Else
                MsgBox("Error getting CPL Types -" & System.Environment.NewLine & CPLTypes.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If

            ' Calls the selection handler directly at position 0 so fields that depend on the
            ' letter type refresh against the newly bound list.
            uxLetterType_SelectedIndexChanged(uxLetterType, New Telerik.WinControls.UI.Data.PositionChangedEventArgs(0))

        Else

            ' propertyState is recomputed from the property record, undoing the "MO" override for
            ' later requests.
            propertyState = StateRoutinesClass.StateNameToInitials(prop.PROPSTATE)
            Dim req = New With {.OfficeID = uxOffice.SelectedItem.Value, .UWCode = uxUnderwriter.SelectedItem.Value, .propState = propertyState, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
            Dim CPLTypes As JALROVIOOfficesresponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JALROVIOOfficesresponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetCPLTypes", Newtonsoft.Json.JsonConvert.SerializeObject(req)))
            'populate lender types
            uxLetterType.DataSource = Nothing

            If CPLTypes.success Then
                uxLetterType.DisplayMember = "Description"
                uxLetterType.ValueMember = "TypeId"
                uxLetterType.DataSource = CPLTypes.CPlTypes
                myLenders = CPLTypes.myLenders
            Else
                MsgBox("Error getting CPL Types -" & System.Environment.NewLine & CPLTypes.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If

            uxLetterType_SelectedIndexChanged(uxLetterType, New Telerik.WinControls.UI.Data.PositionChangedEventArgs(0))

        End If

    End Sub

    ''' <summary>
    ''' CPL layout: the orders group sits at y 415 with height 147, the CPL panels are shown, and
    ''' the Status column is hidden.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxCplRadioButton.ToggleStateChanged
        If uxCplRadioButton.IsChecked Then
            uxOrdersGroupBox.Location = New Point(0, 415)
            uxOrdersGroupBox.Size = New Size(1146, 147)

            pnlCPL.Visible = True
            pnlCPLLender.Visible = True
            rgCPLAddtlParties.Visible = True
            pnlJacket.Visible = False
            pnlJacketInfo.Visible = False
            pnlUWR.Visible = False
            uxOrdersGridView.Columns("Status").IsVisible = False

            ' Unlike the Jackets handler, this one also skips the initialize worker while bLoading
            ' is set.
            If Not _cplInitializeThread.IsBusy AndAlso Not bLoading Then
                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()
                _cplInitializeThread.RunWorkerAsync()
            End If

            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.Visible = True
                uxOrdersWaitingBar.StartWaiting()
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If

            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.Visible = True
                uxDocsWaitingBar.StartWaiting()
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same layout as CPL with the jacket panels shown instead; the initialize worker starts here
    ''' without a bLoading check.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If uxJacketsRadioButton.IsChecked Then
            uxOrdersGroupBox.Location = New Point(0, 415)
            uxOrdersGroupBox.Size = New Size(1146, 147)
            pnlCPL.Visible = False
            pnlCPLLender.Visible = False
            rgCPLAddtlParties.Visible = False
            pnlJacket.Visible = True
            pnlJacketInfo.Visible = True

            pnlUWR.Visible = False

            uxOrdersGridView.Columns("Status").IsVisible = False

            If Not _cplInitializeThread.IsBusy Then
                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()

                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()
                _cplInitializeThread.RunWorkerAsync()
            End If

            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.Visible = True
                uxOrdersWaitingBar.StartWaiting()
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If

            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.Visible = True
                uxDocsWaitingBar.StartWaiting()
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
        End If
    End Sub


    ''' <summary>
    ''' UWR layout moves the orders group up to y 200 and enlarges it to height 350 while every CPL
    ''' and jacket panel is hidden; no type request is started in this mode.
    ''' </summary>
    Private Sub uxUWR_ToggleStateChanged(sender As Object, eargs As StateChangedEventArgs) Handles uxUWR.ToggleStateChanged
        If uxUWR.IsChecked Then
            uxOrdersGroupBox.Location = New Point(0, 200)
            uxOrdersGroupBox.Size = New Size(1146, 350)

            pnlCPL.Visible = False
            pnlCPLLender.Visible = False
            rgCPLAddtlParties.Visible = False
            pnlJacket.Visible = False
            pnlJacketInfo.Visible = False
            pnlUWR.Visible = True

            ' Only UWR shows the Status column, which carries the request status copied into each
            ' order row.
            uxOrdersGridView.Columns("Status").IsVisible = True

            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.Visible = True
                uxOrdersWaitingBar.StartWaiting()
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If

            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.Visible = True
                uxDocsWaitingBar.StartWaiting()
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the shared orders field rather than e.Result; the completion handler reads that
    ''' field, so a change here must keep it set in every branch.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _cplJacketsOrdersThread.DoWork

        Using ccLinkClient = New TelteNexClient
            If uxCplRadioButton.ToggleState = Enumerations.ToggleState.On Then
                orders = ccLinkClient.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            ElseIf uxUWR.IsChecked Then
                ' ccMasterId and clientId travel as query parameters converted with CStr on the
                ' UWR GET request.
                uwrOrders = Newtonsoft.Json.JsonConvert.DeserializeObject(Of tbluwRequest)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Remittance/GetUWRRequest?ccMasterID=" & CStr(ccMasterId) & "&ClientID=" & CStr(clientId), ""))
                orders = New List(Of tblCPLJacket)
                ' Produces zero or one row: a request with a RequestID becomes a single
                ' tblCPLJacket so the same grid can show it; otherwise the list stays empty.
                If uwrOrders IsNot Nothing AndAlso uwrOrders.RequestID IsNot Nothing Then
                    Dim someorder As New tblCPLJacket
                    ' RequestID fills both PolicyId and PolicyNumber, so the PolicyNumber column
                    ' (relabelled Request ID later) shows it.
                    someorder.PolicyId = uwrOrders.RequestID
                    someorder.PolicyNumber = uwrOrders.RequestID
                    someorder.Id = uwrOrders.ID
                    someorder.CPLorJacket = "UWR"
                    someorder.CCMasterID = uwrOrders.ccMasterID
                    someorder.status = uwrOrders.RequestStatus
                    someorder.ClientID = uwrOrders.ClientID
                    someorder.CreatedBy = uwrOrders.CreatedBy
                    someorder.CreatedDateTIme = uwrOrders.CreatedDateTime
                    orders.Add(someorder)
                End If
            Else
                orders = ccLinkClient.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            End If
        End Using

    End Sub

    ''' <summary>
    ''' BeginUpdate/EndUpdate wrap the sort and bind so the grid redraws once; rows sort by
    ''' CreatedDateTime descending, newest first.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketsOrdersThread.RunWorkerCompleted

        uxOrdersGridView.TableElement.BeginUpdate()
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        uxOrdersGridView.DataSource = orders
        ' The count check is needed because ChildRows(0) does not exist for an empty list.
        If orders.Count > 0 Then uxOrdersGridView.ChildRows(0).IsCurrent = True
        uxOrdersGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxOrdersGridView)

        If uxCplRadioButton.IsChecked Then
            uxOrdersGridView.Columns("PolicyNumber").HeaderText = "Order Number"
            uxOrdersGridView.Columns("PolicyType").HeaderText = "Covered Party"
            ' The PolicyType column is rebound to ProductName for CPLs; the Jackets branch binds
            ' it back to PolicyType, so each mode must set it.
            uxOrdersGridView.Columns("PolicyType").FieldName = "ProductName"
        ElseIf uxJacketsRadioButton.IsChecked Then
            uxOrdersGridView.Columns("PolicyNumber").HeaderText = "Policy Number"
            uxOrdersGridView.Columns("PolicyType").HeaderText = "Policy Type"
            uxOrdersGridView.Columns("PolicyType").FieldName = "PolicyType"
        ElseIf uxUWR.IsChecked Then
            'Do we have Title ins for the lender or owner
            GetTILender()
            ' Both records load on first use only and are reused on later UWR completions.
            GetTIowner()
            txtRequestName.Text = ccm.FILENO
            ' Liability defaults to the larger coverage: lender 200,000 and owner 250,000 gives
            ' 250,000; owner 150,000 leaves 200,000.
            If entTILENDER IsNot Nothing Then
                If entTILENDER.COVERAGE IsNot Nothing Then
                    uxTotalLiability.Value = entTILENDER.COVERAGE
                End If
            End If
            If entTIOWNER IsNot Nothing Then
                If entTIOWNER.COVERAGE IsNot Nothing AndAlso entTIOWNER.COVERAGE > uxTotalLiability.Value Then
                    uxTotalLiability.Value = entTIOWNER.COVERAGE
                End If
            End If

            ' Without a stored close date the UWR closing date defaults to today plus seven days.
            If ccm.CLOSEDATE Is Nothing Then
                uxClosingdateUWR.Value = Date.Now.AddDays(7)
            Else
                uxClosingdateUWR.Value = ccm.CLOSEDATE.Value
            End If

            'default the call to hide show request data
            btnViewRequest.Visible = False

            ' A row exists in UWR mode only when uwrOrders was found, so uwrOrders is not Nothing
            ' here; a saved RequestContent replaces the defaults with the submitted values and
            ' locks the fields.
            If orders.Count > 0 Then
                If uwrOrders.RequestContent IsNot Nothing Then
                    btnViewRequest.Visible = True
                    uwrReq = Newtonsoft.Json.JsonConvert.DeserializeObject(Of UWRSubmitRequest)(uwrOrders.RequestContent)
                    txtRequestName.Text = orders(0).PolicyNumber
                    txtRequestName.ReadOnly = True
                    uxTotalLiability.ReadOnly = True
                    uxTotalLiability.Value = uwrReq.liablity
                    uxClosingdateUWR.ReadOnly = True
                    uxClosingdateUWR.Value = uwrReq.closingDate
                    uxCreateRequest.Visible = False
                End If
                uxOrdersGridView.Columns("Refresh").IsVisible = True
            Else
                ' With no request yet, the refresh column is hidden and Create Request is offered.
                uxOrdersGridView.Columns("Refresh").IsVisible = False
                uxCreateRequest.Visible = True

            End If
            uxOrdersGridView.Columns("PolicyNumber").HeaderText = "Request ID"
            uxOrdersGridView.Columns("PolicyType").IsVisible = False
        End If
        uxOrdersWaitingBar.Visible = False
        uxOrdersWaitingBar.StopWaiting()


    End Sub

    ''' <summary>
    ''' Fills the shared docs list: from the cloud when docsInCloud is set, otherwise by scanning
    ''' the local archive folder, then sorts it newest first.
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _cplJacketDocumentsThread.DoWork

        If docsInCloud Then
            If uxUWR.IsChecked Then
                Dim req = New With {.ccMasterID = ccMasterId, .ClientID = clientId}
                docs = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of tblDocument))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance/UWRGetDocuments", Newtonsoft.Json.JsonConvert.SerializeObject(req)))
                ' UWR documents are fetched on every run and the flag is reset, so the next CPL or
                ' Jackets run fetches again instead of reusing the UWR list.
                cpljacketDocsLoaded = False
            Else
                ' CPL and Jackets share one document list, so switching between them reuses it
                ' without another service call.
                If cpljacketDocsLoaded = False Then
                    Using ccLinkClient = New TelteNexClient
                        docs = ccLinkClient.GetCPLJacketDocumentsByCCMasterID(ccMasterId, clientId).ToList
                    End Using
                    cpljacketDocsLoaded = True
                End If
            End If

        Else
            ' The local list is rebuilt on every run.
            docs.Clear()
            ' The folder is args(2), then "ARCHIVE DOCUMENTS\", then the sanitized file key,
            ' joined directly, so args(2) needs a trailing separator.
            Dim dir = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)

            If IO.Directory.Exists(dir) Then
                Dim di As New IO.DirectoryInfo(dir)

                Dim doc As tblDocument
                Dim aDirFileInfo() As IO.FileInfo = di.GetFiles("*.pdf")
                If aDirFileInfo.Count = 0 Then
                Else
                    ' Each PDF is classed by a substring of its full path, tested in the order
                    ' CPL_, CSL_, Jacket_, Commitment_; the first match wins and files matching
                    ' none are left out. Example: "CPL_Lender.pdf" becomes a CPL document with
                    ' DocumentID 0.
                    For Each fi In aDirFileInfo
                        If fi.FullName.Contains("CPL_") Then
                            doc = New tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "CPL"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)

                        ElseIf fi.FullName.Contains("CSL_") Then
                            doc = New tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "CSL"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)

                        ElseIf fi.FullName.Contains("Jacket_") Then
                            doc = New tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "PolicyJacket"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)

                        ElseIf fi.FullName.Contains("Commitment_") Then
                            doc = New tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "Commitment"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)

                        End If

                    Next
                End If

            End If

        End If

        ' If sorting fails the error is shown and docs keeps its unsorted order.
        Try
            docs = (From d In docs
                    Order By d.CreatedDateTime Descending
                    Select d).ToList
        Catch ex As Exception
            MessageBox.Show("An error has occurred loading Documents." & vbCrLf & vbCrLf & ex.Message)
        End Try

    End Sub

    ' The owner and lender records are read once and kept for the life of the form.
    Private Sub GetTIowner()
        If entTIOWNER Is Nothing Then entTIOWNER = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))
    End Sub
    ''' <summary>
    ''' Read the same way as the owner record, with the same file key and data path.
    ''' </summary>
    Private Sub GetTILender()
        If entTILENDER Is Nothing Then entTILENDER = New TiLendersDAL(args(2), dbEngine).GetRecord(args(1))
    End Sub

End Class
