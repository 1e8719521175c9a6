' Runs a form that orders a title search for one closing file through a remote web API and lists
' and acts on the orders the file already has. On load it reads the property, saved attachments,
' company options and file notes through the local data-access classes, then starts two
' BackgroundWorkers: one fetches firms and later offices and underwriters, the other fetches
' existing orders. Choosing an office and underwriter loads transaction types and business
' segments, which load products and property types, which load the product's disclaimer; bLoading
' holds that chain back while lists are being rebound. Submitting checks required fields, uploads
' marked attachments, posts the order and records it as a required item. A second tab builds a
' back-title request from its own firm, office and underwriter lists plus a county list.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json
Imports System.Xml
Imports System.Xml.Serialization
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.Models.Credentials

Public Class JalsaLorTitleSearch
    ''' <summary>
    ''' Must be set before the form loads. args(0) is sent as the client number, args(1) is the file
    ''' number (usually trimmed first), args(2) is the path handed to every data-access class and
    ''' used to find Options.xml and the archive folder, and args(4) fills the notification email.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Every failure path in this form writes this same marker, which is also its starting value.
    ''' </summary>
    Public errorDesc As String = "**ERROR**"
    ''' <summary>
    ''' Shown in the picture boxes of both tabs.
    ''' </summary>
    Public logo As Image = Nothing
    ''' <summary>
    ''' Sent as the partner when orders are listed and when credentials are changed or viewed.
    ''' </summary>
    Public partner As String = String.Empty
    ''' <summary>
    ''' Must be non-null before load: its userName is shown and sent as the email or user ID in
    ''' nearly every request.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' When Nothing, the credentials button and partner-login items are hidden on load.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Decides on submit whether an attachment that already has a stored document ID is reused or
    ''' uploaded again.
    ''' </summary>
    Public docsInCloud As Boolean = False

    ''' <summary>
    ''' Attachment list bound to uxAttachDocumentsGridView; filled from saved documents on load and
    ''' replaced whenever files are picked.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' The file's property record read on load; its state, city, street, zip, type and county feed
    ''' requests and defaults later, so the later handlers depend on the load having set it.
    ''' </summary>
    Private ccProps As ccLink.PROPERTY = Nothing
    ''' <summary>
    ''' Product list from the last product load; on submit it maps the chosen product code to its
    ''' product ID.
    ''' </summary>
    Private _productTypes As List(Of JALROVIOProductType)
    Private _available As New Dictionary(Of String, String)
    Private _selected As New Dictionary(Of String, String)
    ''' <summary>
    ''' Each width field caches the result of resizing one drop-down's popup; zero means the popup
    ''' has not been measured since its items changed, so the next opening measures it.
    ''' </summary>
    Private _widestOffice As Int32 = 0
    Private _widestUnderwriter As Int32 = 0
    Private _widestTransaction As Int32 = 0
    Private _widestBusiness As Int32 = 0
    Private _widestProduct As Int32 = 0
    Private _widestPropertyType As Int32 = 0
    Private _widestSearchType As Int32 = 0
    ''' <summary>
    ''' Sent with most web requests together with clientId.
    ''' </summary>
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Besides being sent with requests, the values 260 and 258 keep office and underwriter
    ''' editable even when the server asks for them to be locked.
    ''' </summary>
    Public clientId As Integer = 0
    ''' <summary>
    ''' Handed to each data-access class and to every child form that is opened.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Only passed on to the back-title result form.
    ''' </summary>
    Public MRUBranch As String = String.Empty
    ''' <summary>
    ''' True while firm, office, underwriter, transaction and segment lists are being rebound, so
    ''' the firm and product SelectedIndexChanged handlers skip the loads they would otherwise
    ''' start.
    ''' </summary>
    Dim bLoading As Boolean
    ''' <summary>
    ''' State initials for the property, set on load before the first firm load starts, because the
    ''' worker reads this field from its own thread.
    ''' </summary>
    Dim propertyState As String = String.Empty
    ''' <summary>
    ''' Stays Nothing until the back-title tab is first shown; that tab's handler uses it to load
    ''' counties, and to start a firm load, only once.
    ''' </summary>
    Dim Counties As List(Of AgentNetTypeData)
    ''' <summary>
    ''' Last clear-to-go result read from the order list; the details button passes it to the viewer
    ''' form.
    ''' </summary>
    Dim c2go As C2GoRes = New C2GoRes
    ''' <summary>
    ''' Argument "0" loads the firm list; any other argument loads offices and underwriters for the
    ''' firm selected in uxFirm, or in uxBTFirm while the back-title tab is shown. A BackgroundWorker
    ''' runs one job at a time and throws InvalidOperationException if started while IsBusy.
    ''' </summary>
    Private WithEvents _loadFirmOfficeThread As New BackgroundWorker
    ''' <summary>
    ''' Set when a firm is picked or credentials are saved while a load runs: offices and underwriters are
    ''' loaded again once that load has ended.
    ''' </summary>
    Dim reloadFirmOffices As Boolean
    ''' <summary>
    ''' Fetches the file's existing orders for the grid. Every caller checks IsBusy first, because
    ''' starting a busy worker throws.
    ''' </summary>
    Private WithEvents TitleSearchDocsThread As New BackgroundWorker


    ''' <summary>
    ''' Needs args, creds and dbEngine assigned before the form is shown. Steps run in this order:
    ''' property first, because propertyState comes from it and the firm load reads propertyState.
    ''' </summary>
    Private Sub JalsaLorTitleSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = logo
        uxBTLogo.Image = logo
        uxDisclosure.Text = String.Empty
        ' The file number in args(1) is trimmed here and in most later uses.
        Text = "Services Gateway - Title Search (JALROVIO) - " & args(1).Trim
        Refresh()

        ' The credentials button exists only for partner (collaboration) credentials.
        btnCredentials.Visible = (credsCollab IsNot Nothing)
        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")


        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        ' The docs-in-cloud text is filled but its label, separator and value are always
        ' collapsed.
        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed

        ' Without collaboration credentials the whole partner-login group is hidden; otherwise it
        ' shows the partner user name.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Any exception in this block shows one message with its stack trace, and every step after
        ' the failing one is skipped, so a missing Options.xml, for example, leaves the need-by
        ' date and notes unset.
        Using New WaitCursor()
            Try
                ' The single-record call supplies ccProps; the list call is used only to show
                ' every property after the first one in the instructions box.
                ccProps = New PropertyDAL(args(2), dbEngine).GetRecord(args(1), 1)
                Dim ccProps2 As List(Of [PROPERTY]) = New PropertyDAL(args(2), dbEngine).GetRecord(args(1))
                Dim sb As StringBuilder = New StringBuilder()

                ' With three properties the box gets a blank line, a header, then properties 2 and
                ' 3, each as a street line followed by "city state zip".
                If ccProps2.Count > 1 Then
                    sb.Append(Environment.NewLine & Environment.NewLine)
                    sb.Append("***** Additional Properties *****").Append(Environment.NewLine)
                    For i As Integer = 1 To ccProps2.Count - 1
                        sb.Append(ccProps2(i).PROPSTREET).Append(Environment.NewLine).Append(ccProps2(i).PROPCITY).Append(" ").Append(ccProps2(i).PROPSTATE).Append(" ").Append(ccProps2(i).PROPZIP)
                        sb.Append(Environment.NewLine)
                    Next
                End If

                uxInstructionsTextBox.Text = sb.ToString

                ' Restores attachments saved earlier for this file; the grid is passed in so the
                ' helper can work with it directly.
                _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, uxAttachDocumentsGridView)

                propertyState = StateRoutinesClass.StateNameToInitials(ccProps.PROPSTATE)
                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()
                ' Argument "0" asks for the firm list; offices and underwriters arrive with it and
                ' are bound in the completed handler.
                _loadFirmOfficeThread.RunWorkerAsync("0")

                uxEmail.Text = args(4)

                Dim criticalDateDays As Integer = 3
                Dim defaultNeedByDateDays As Integer = 5
                Dim optionsXML As XmlDocument = New Xml.XmlDocument()
                ' Upper-cases args(2), cuts its last six characters and appends \Options.xml. An
                ' args(2) shorter than six characters makes Substring throw, which ends in the
                ' catch below.
                optionsXML.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")

                ' Each option replaces its default (3 and 5 days) only when present and neither
                ' "0" nor empty. The text is converted to Integer implicitly, so non-numeric text
                ' throws into the catch.
                Dim element = optionsXML.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")

                If Not element Is Nothing Then
                    If element.InnerText <> "0" AndAlso element.InnerText <> String.Empty Then
                        criticalDateDays = element.InnerText
                    End If
                End If

                element = Nothing
                element = optionsXML.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")

                If Not element Is Nothing Then
                    If element.InnerText <> "0" AndAlso element.InnerText <> String.Empty Then
                        defaultNeedByDateDays = element.InnerText
                    End If
                End If

                Dim mgr = New CcMasterDAL(args(2), dbEngine)
                Dim record = mgr.GetRecord(args(1).Trim)

                ' The need-by date is the close date minus CriticalDateDays, else today plus
                ' CriticalDateDaysAfterOrderDate. A close date on day 20 with the default 3 gives
                ' day 17; with no close date and the default 5, today plus five days.
                If Not record Is Nothing Then
                    If record.CLOSEDATE IsNot Nothing Then
                        uxNeedByDatePicker.Value = record.CLOSEDATE.Value.AddDays(-criticalDateDays)
                    Else
                        uxNeedByDatePicker.Value = Now.AddDays(defaultNeedByDateDays)
                    End If
                Else
                    uxNeedByDatePicker.Value = Now.AddDays(defaultNeedByDateDays)
                End If

                Dim fnm As New FileNotesDAL(args(2), dbEngine)

                ' Only the first "QAPP" note is appended, after the property list.
                Dim f As List(Of FILENOTE) = fnm.GetRecord(args(1), "QAPP")

                If f IsNot Nothing AndAlso f.Count > 0 Then
                    uxInstructionsTextBox.Text = uxInstructionsTextBox.Text & Environment.NewLine & f(0).TEXT
                End If

                ' Loads the existing orders in parallel with the firm load.
                If TitleSearchDocsThread.IsBusy <> True Then
                    rbOrdersWaitingbar.Visible = True
                    rbOrdersWaitingbar.StartWaiting()
                    TitleSearchDocsThread.RunWorkerAsync()
                End If

                ' Prefills the back-title search with the property's city and zip and with a
                ' street number and name split from PROPSTREET; policy dates start empty.
                txtStreetName.Text = String.Empty
                txtStreetNum.Text = String.Empty
                txtCity.Text = ccProps.PROPCITY
                txtPolicyFrom.NullableValue = Nothing
                txtPolicyFrom.SetToNullValue()
                txtPolicyTo.NullableValue = Nothing
                txtPolicyTo.SetToNullValue()

                uxTabs.SelectedPage = uxTabTItle

                ' "123 Main St Unit 4" gives number "123" and name "Main St": words are joined
                ' until one starts with "unit" (any case) or "#". A one-word street leaves both
                ' fields empty.
                If Not String.IsNullOrEmpty(ccProps.PROPSTREET) Then
                    Dim data As String() = ccProps.PROPSTREET.Split(" "c)

                    If data.Length > 1 Then
                        txtStreetNum.Text = data(0).Trim
                        txtStreetName.Text = String.Empty

                        For t1 As Integer = 1 To data.Length - 1
                            If data(t1).ToLower.Trim.StartsWith("unit") OrElse data(t1).Trim.StartsWith("#") Then
                                Exit For
                            End If

                            txtStreetName.Text = txtStreetName.Text & " " & data(t1).Trim
                        Next

                        txtStreetName.Text = Trim(txtStreetName.Text)
                    End If
                End If

                txtZipCode.Text = ccProps.PROPZIP
            Catch ex As Exception
                MsgBox(ex.Message & Environment.NewLine & ex.StackTrace.ToString())
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The completed handler reads e.Result as a JALROVIOBusTransResponse.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _loadFirmOfficeThread.DoWork
        ' Runs on the worker thread. Any exception here, such as a firm combo with no selection
        ' making SelectedValue.ToString throw, reaches the completed handler as e.Error, where it
        ' is passed over.
        If e.Argument.ToString = "0" Then
            Dim req As JALROVIOBusTransRequest = New JALROVIOBusTransRequest()
            req.ccmasterid = ccMasterId
            req.clientID = clientId
            req.emailID = creds.userName
            req.propertyState = propertyState
            ' The raw JSON reply is deserialized straight into the response object that the
            ' completed handler expects.
            e.Result = JsonConvert.DeserializeObject(Of JALROVIOBusTransResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/Title/GetFirms", JsonConvert.SerializeObject(req)))
        Else
            Dim req As JALROVIOBusTransRequest = New JALROVIOBusTransRequest()
            req.ccmasterid = ccMasterId
            req.clientID = clientId
            req.emailID = creds.userName
            ' The firm is read from the back-title combo when that tab is selected, otherwise from
            ' the title tab's combo.
            req.firmID = If(uxTabs.SelectedPage Is uxTabBackTitle, uxBTFirm, uxFirm).SelectedValue.ToString
            req.propertyState = propertyState
            e.Result = JsonConvert.DeserializeObject(Of JALROVIOBusTransResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/Title/GetOfficeUW", JsonConvert.SerializeObject(req)))
        End If

    End Sub

    ''' <summary>
    ''' The result goes to whichever tab is selected when the work finishes, not the tab that
    ''' started it. Both waiting bars are stopped either way. A DoWork that threw (e.Error) is passed
    ''' over as a Nothing result is.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _loadFirmOfficeThread.RunWorkerCompleted
        ' A reload asked for while this load ran starts once this result has been shown (unless the
        ' form is gone by then).
        If reloadFirmOffices AndAlso Not IsDisposed Then
            ' The flag is cleared first so the queued call can set it again. BeginInvoke makes the
            ' reload run only after this handler has bound the new lists and cleared bLoading, so
            ' the firm handler is not blocked; uxFirm is passed as sender, but the worker chooses
            ' the combo by the selected tab.
            reloadFirmOffices = False
            BeginInvoke(New MethodInvoker(Sub() uxFirm_SelectedIndexChanged(uxFirm, Nothing)))
        End If

        ' Both bars stop whether or not the result is used, because either tab may have started
        ' this load.
        uxInitializeWaitingBar.StopWaiting()
        uxInitializeWaitingBar.Visible = False

        uxBTInitializingBar.StopWaiting()
        uxBTInitializingBar.Visible = False

        If uxTabs.SelectedPage Is uxTabTItle Then
            If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
                Dim response As JALROVIOBusTransResponse = CType(e.Result, JALROVIOBusTransResponse)

                ' On a failed reply the lists keep their previous contents.
                If response.success = False Then
                    MsgBox(response.ErrorMessage, MsgBoxStyle.Critical, Text)
                    Return
                End If

                ' Firms come only with the firm-list reply. bLoading is set before binding so that
                ' selecting the default firm does not start an office load.
                If response.firmloaded = True Then
                    uxFirm.DisplayMember = "Value"
                    uxFirm.ValueMember = "Key"

                    bLoading = True
                    uxFirm.DataSource = response.firms

                    ' Against Nothing, VB treats a string as empty, so an empty firmID also leaves
                    ' the default selection.
                    If response.firmID <> Nothing Then
                        uxFirm.SelectedValue = response.firmID
                    End If

                    If response.lockinOfficeandUnderwriterCode = True Then
                        uxFirm.Enabled = False
                    End If
                End If

                ' With two or more offices a "-1" placeholder goes first so the user has to choose
                ' one; with one office, that office is selected below. Offices {A, B} give
                ' [placeholder, A, B]; {A} gives [A] with A selected.
                Dim offices As List(Of NameValue) = DictionaryToNameValue(response.offices)

                If response.offices IsNot Nothing AndAlso response.offices.Count > 1 Then
                    offices.Insert(0, New NameValue("-1", "-- Please Select --"))
                End If

                bLoading = True

                uxOffice.DisplayMember = "Value"
                ' The dictionary key passed as the first NameValue argument is read back through
                ' Name, the value shown through Value.
                uxOffice.ValueMember = "Name"
                uxOffice.DataSource = offices

                ' "-1" selects the placeholder unless a server or single office replaces it below.
                Dim selectedOffice As String = "-1"
                uxUnderwriter.DisplayMember = "Value"
                uxUnderwriter.ValueMember = "Key"
                uxUnderwriter.DataSource = response.underWriters

                Dim selectedUnderwriter As String = response.UnderwriterCode
                ' When the server asks for a lock, the office it gives is used and firm, office
                ' and underwriter are disabled, unless clientId is 260 or 258; those clients go
                ' through the else branch.
                If response.lockinOfficeandUnderwriterCode = True AndAlso clientId <> 260 AndAlso clientId <> 258 Then
                    uxUnderwriter.Enabled = False

                    selectedOffice = response.officeID

                    uxFirm.Enabled = False
                    uxOffice.Enabled = False
                Else
                    ' The server's office is preferred, then the only office; the underwriter
                    ' starts at its first item here and is replaced below.
                    If response.officeID IsNot Nothing Then
                        selectedOffice = response.officeID
                    ElseIf response.offices IsNot Nothing AndAlso response.offices.Count = 1 Then
                        selectedOffice = response.offices.Keys.First
                    End If

                    uxUnderwriter.SelectedIndex = 0
                End If

                ' Cleared before the final selections so that their SelectedIndexChanged handlers
                ' run. The underwriter is set first, so by the time the office changes, both
                ' values are present for the transaction and segment load.
                bLoading = False

                ' An empty underwriter code falls back to the first underwriter key; an empty
                ' underwriter list makes First throw.
                If String.IsNullOrEmpty(selectedUnderwriter) = True Then
                    selectedUnderwriter = response.underWriters.Keys.First
                End If

                uxUnderwriter.SelectedValue = selectedUnderwriter
                uxOffice.SelectedValue = selectedOffice
            End If


        Else
            ' Same binding for the back-title combos. No transaction or product load follows on
            ' this tab; these lists are only read when a back-title search is submitted.
            If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
                Dim response As JALROVIOBusTransResponse = CType(e.Result, JALROVIOBusTransResponse)

                If response.success = False Then
                    MsgBox(response.ErrorMessage, MsgBoxStyle.Critical, Text)
                    Return
                End If

                If response.firmloaded = True Then
                    uxBTFirm.DisplayMember = "Value"
                    uxBTFirm.ValueMember = "Key"

                    bLoading = True
                    uxBTFirm.DataSource = response.firms

                    If response.firmID <> Nothing Then
                        uxBTFirm.SelectedValue = response.firmID
                    End If

                    If response.lockinOfficeandUnderwriterCode = True Then
                        uxBTFirm.Enabled = False
                    End If
                End If

                Dim offices As List(Of NameValue) = DictionaryToNameValue(response.offices)

                ' Same placeholder rule as the title tab: only two or more offices get the "-1"
                ' entry.
                If response.offices IsNot Nothing AndAlso response.offices.Count > 1 Then
                    offices.Insert(0, New NameValue("-1", "-- Please Select --"))
                End If

                bLoading = True

                uxBTOffice.DisplayMember = "Value"
                uxBTOffice.ValueMember = "Name"
                uxBTOffice.DataSource = offices

                Dim selectedOffice As String = "-1"
                uxBTUnderwriter.DisplayMember = "Value"
                uxBTUnderwriter.ValueMember = "Key"
                uxBTUnderwriter.DataSource = response.underWriters

                Dim selectedUnderwriter As String = response.UnderwriterCode
                ' Locking here also disables the office combo, and again not for clients 260 and
                ' 258.
                If response.lockinOfficeandUnderwriterCode = True AndAlso clientId <> 260 AndAlso clientId <> 258 Then
                    selectedOffice = response.officeID

                    uxBTOffice.Enabled = False
                    uxBTUnderwriter.Enabled = False
                    uxBTFirm.Enabled = False
                Else
                    If response.officeID IsNot Nothing Then
                        selectedOffice = response.officeID
                    ElseIf response.offices IsNot Nothing AndAlso response.offices.Count = 1 Then
                        selectedOffice = response.offices.Keys.First
                    End If

                    uxBTUnderwriter.SelectedIndex = 0
                End If

                bLoading = False

                If String.IsNullOrEmpty(selectedUnderwriter) = True Then
                    selectedUnderwriter = response.underWriters.Keys.First
                End If

                uxBTUnderwriter.SelectedValue = selectedUnderwriter
                uxBTOffice.SelectedValue = selectedOffice
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs whenever office and underwriter both hold real values. It calls the web API
    ''' synchronously on the UI thread, then rebinds transaction types and business segments while
    ''' bLoading holds back the product handler, and calls the product load itself once at the end.
    ''' </summary>
    Private Sub GetTransactionBusSegments()
        Try
            bLoading = True

            Dim request As New JALROVIOBusTransRequest()
            request.ccmasterid = ccMasterId
            request.clientID = clientId
            request.emailID = creds.userName
            request.propertyState = HelperFunctions.StateNameToInitials(ccProps.PROPSTATE)
            request.firmID = uxFirm.SelectedValue
            request.officeID = uxOffice.SelectedValue
            request.underwriterID = uxUnderwriter.SelectedValue

            Dim response As JALROVIOBusTransResponse = JsonConvert.DeserializeObject(Of JALROVIOBusTransResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/Title/GetTransactionBusSegments", JsonConvert.SerializeObject(request)))
            ' Both lists are cleared before the reply is checked, so a failed reply leaves them
            ' empty.
            uxTransactionTypes.DataSource = Nothing
            uxBusinessSegment.DataSource = Nothing

            If response.success = True Then
                uxTransactionTypes.DisplayMember = "Value"
                uxTransactionTypes.ValueMember = "Key"
                ' Transaction types are sorted by display text, and "Sale w/Mortgage" is
                ' preselected by matching that text, when present.
                uxTransactionTypes.DataSource = response.transactionType.OrderBy(Function(i) i.Value)

                For Each t As KeyValuePair(Of String, String) In response.transactionType
                    If t.Value = "Sale w/Mortgage" Then
                        uxTransactionTypes.SelectedValue = t.Key
                        Exit For
                    End If
                Next

                uxBusinessSegment.DisplayMember = "Value"
                uxBusinessSegment.ValueMember = "Key"
                uxBusinessSegment.DataSource = response.businessSegment
                ' Segments keep the server's order. "Residential" is selected unless the
                ' property's type is something other than residential (any case), in which case
                ' "Commercial" is selected; a segment missing from the list leaves the binding's
                ' default.
                uxBusinessSegment.SortStyle = SortStyle.None
                Dim propType = "Residential"

                If ccProps IsNot Nothing AndAlso ccProps.PROPTYPE.ToLower <> "residential" Then
                    propType = "Commercial"
                End If

                For Each t As RadListDataItem In uxBusinessSegment.Items
                    If t.Text = propType Then
                        t.Selected = True
                        Exit For
                    End If
                Next

                ' The order-info panel, and with it due date, search type, copy type and municipal
                ' types on submit, depends on this flag from the reply.
                uxOrderInfo.Visible = response.orderinfo

                bLoading = False
                ' Changes made while the lists were rebound did not trigger the product load, so
                ' it is triggered here once, after bLoading has been cleared.
                GetProducts_SelectedIndexChanged(uxTransactionTypes, New Data.PositionChangedEventArgs(0))

                If response.orderinfo = True Then
                    If response.searchType IsNot Nothing Then
                        uxSearchTypes.DisplayMember = "Value"
                        uxSearchTypes.ValueMember = "Key"
                        ' Search types are sorted by text with the first preselected; with none in
                        ' the reply the combo is disabled.
                        uxSearchTypes.DataSource = response.searchType.OrderBy(Function(i) i.Value)

                        If uxSearchTypes.Items.Count > 0 Then
                            uxSearchTypes.SelectedIndex = 0
                        End If
                    Else
                        uxSearchTypes.Enabled = False
                    End If

                    ' Municipal types go into the "available" list in the server's order; the user
                    ' moves the ones wanted into the "selected" list.
                    If response.municipalSearchType IsNot Nothing AndAlso response.municipalSearchType.Count > 0 Then
                        For Each c As KeyValuePair(Of String, String) In response.municipalSearchType
                            Dim item As New RadListDataItem()
                            item.Text = c.Value
                            item.Value = c.Key
                            uxMunicipalSearchTypesAvailable.Items.Add(item)
                        Next

                        uxMunicipalSearchTypesAvailable.SortStyle = SortStyle.None

                        If uxMunicipalSearchTypesAvailable.Items.Count > 0 Then
                            uxMunicipalSearchTypesAvailable.SelectedIndex = 0
                        End If
                    Else
                        rgMunicipalSearchType.Enabled = False
                    End If

                    If response.copyType IsNot Nothing AndAlso response.copyType.Count > 0 Then
                        ' The first three copy types, in dictionary order, go to the three radio
                        ' buttons, each with its key in Tag; any further entries are not shown.
                        Dim count As Integer = -1

                        For Each b As KeyValuePair(Of String, JALROVIOCopyType) In response.copyType
                            count += 1
                            Select Case count
                                Case 0
                                    uxCopyType1.Tag = b.Key
                                    uxCopyType1.Text = b.Value.description
                                    uxCopyType1Description.Text = b.Value.fulldescription
                                Case 1
                                    uxCopyType2.Tag = b.Key
                                    uxCopyType2.Text = b.Value.description
                                    uxCopyType2Description.Text = b.Value.fulldescription
                                Case 2
                                    uxCopyType3.Tag = b.Key
                                    uxCopyType3.Text = b.Value.description
                                    uxCopyType3Description.Text = b.Value.fulldescription
                            End Select
                        Next
                    Else
                        rgCopyType.Visible = False
                    End If
                End If
            Else
                ' A failed reply shows its message and leaves the order-info lists as they were.
                errorDesc = "**ERROR**"
                MessageBox.Show(response.ErrorMessage)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            errorDesc = "**ERROR**"
        End Try

    End Sub

    Private Sub uxGetProductsPropertyTypes_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Checks required fields, collects optional clear-to-go SSNs, uploads marked attachments,
    ''' posts the order and, on success, logs a required item and reloads the order list.
    ''' </summary>
    Private Sub uxRequestTitleSearch_Click(sender As Object, e As EventArgs) Handles uxRequestTitleSearch.Click
        Dim docsUpladed As New List(Of Int64)

        Try
            ' we'll first check for required fields
            Dim checkMissing As String = String.Empty

            ' The "-1" placeholder counts as no office.
            If uxOffice.SelectedValue Is Nothing OrElse uxOffice.SelectedValue = -1 Then
                checkMissing += vbCrLf + " Office"
            End If

            If uxTransactionTypes.SelectedValue Is Nothing Then
                checkMissing += vbCrLf + " Transaction Type"
            End If

            If uxBusinessSegment.SelectedValue Is Nothing Then
                checkMissing += vbCrLf + " Business Segment"
            End If

            If uxProducts.SelectedValue Is Nothing Then
                checkMissing += vbCrLf + " Product"
            End If

            If uxPropertyTypes.SelectedValue Is Nothing Then
                checkMissing += vbCrLf + " Property Type"
            End If

            If uxEmail.Text Is Nothing OrElse uxEmail.Text = String.Empty Then
                checkMissing += vbCrLf + " Notification email"
            End If

            ' Office and email missing gives "Please fill the below fields", then " Office" and "
            ' Notification email" on separate lines. Exit Try skips everything else.
            If checkMissing <> String.Empty Then
                MessageBox.Show("Please fill the below fields" & checkMissing)
                errorDesc = "**ERROR**"
                Exit Try
            End If

            Dim request As JALROVIORequestSearchRequest = New JALROVIORequestSearchRequest
            Dim ss As New List(Of BSINFOSSN)

            ' For a product named "clear2go" (any case) a dialog collects buyer/seller SSNs first;
            ' closing it without submitting cancels the whole order.
            If uxProducts.Text.ToLower = "clear2go" Then
                Dim f As New RennoMexClear2Gofrm
                f.frmType = 0
                f.args = args
                f.dbEngine = dbEngine
                f.ShowDialog()

                If f.submitClick = True Then
                    ss = f.SSNs
                Else
                    Return
                End If

                f = Nothing
            End If

            With request
                .BuyersellerSSN = ss
                .fileNo = args(1).Trim
                .transactionTypeId = uxTransactionTypes.SelectedValue
                .businessSegmentTypeId = uxBusinessSegment.SelectedValue
                .productIdCode = uxProducts.SelectedValue
                .productDescr = uxProducts.Text
                .firmID = uxFirm.SelectedValue
                .firmName = uxFirm.Text

                ' The product ID is looked up by code in the last product load; with no match it
                ' is left unset.
                For Each t As JALROVIOProductType In _productTypes
                    If t.ProductIdCode = .productIdCode Then
                        .productId = t.productID
                        Exit For
                    End If
                Next

                .propertyType = uxPropertyTypes.SelectedValue
                .notificationEmail = uxEmail.Text
                .Notes = uxInstructionsTextBox.Text
                .emailID = creds.userName
                .clientNo = args(0)
                .officeID = uxOffice.SelectedValue
                .underWriterCode = uxUnderwriter.SelectedItem.Value
                .disclaimerAccepted = uxAcceptDisclaimer.Checked

                ' Due date, search type, copy type and municipal types are sent only while the
                ' order-info panel is visible.
                If uxOrderInfo.Visible = True Then
                    .dueDate = uxNeedByDatePicker.Value
                    .searchTypeId = uxSearchTypes.SelectedValue

                    If rgCopyType.Visible = True Then
                        ' When neither the second nor the third copy type is on, the first is
                        ' switched on, so a copy type is always sent.
                        If uxCopyType2.ToggleState <> ToggleState.On AndAlso uxCopyType3.ToggleState <> ToggleState.On Then uxCopyType1.ToggleState = ToggleState.On

                        ' Matches the constant On against each button in turn, so the first button
                        ' that is on, checked 1, 2, 3, gives the copy type ID from its Tag.
                        Select Case ToggleState.On
                            Case uxCopyType1.ToggleState
                                .copyTypeID = uxCopyType1.Tag
                            Case uxCopyType2.ToggleState
                                .copyTypeID = uxCopyType2.Tag
                            Case uxCopyType3.ToggleState
                                .copyTypeID = uxCopyType3.Tag
                        End Select
                    End If

                    ' Only items in the "selected" list are sent, by Value.
                    If rgMunicipalSearchType.Enabled Then
                        Dim municipalSearchTypes As New List(Of String)

                        For Each t As RadListDataItem In uxMunicipalSearchTypesSelected.Items
                            municipalSearchTypes.Add(t.Value)
                        Next

                        .municipalSearchTypesId = municipalSearchTypes.ToArray()
                    End If
                End If

                ' Rows whose first cell is non-zero are sent; cell 2 holds the file path and cell
                ' 3 the stored document ID. Each handled row gets its first cell reset to 0, so a
                ' second submit does not send it again.
                For Each e2 As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If e2.Cells(0).Value <> 0 Then
                        Dim docId As Int64 = 0

                        ' In cloud mode a row that already has a document ID reuses it; other rows
                        ' are uploaded and the new ID is written back to the row.
                        If docsInCloud Then
                            If e2.Cells(3).Value = 0 Then
                                docId = UploadDocument(e2.Cells(2).Value)
                                docsUpladed.Add(docId)
                                e2.Cells(3).Value = docId
                                e2.Cells(0).Value = 0
                            Else
                                docId = e2.Cells(3).Value
                                docsUpladed.Add(docId)
                                e2.Cells(0).Value = 0
                            End If
                        Else
                            ' Outside cloud mode every marked row is uploaded again, even if it
                            ' already had an ID.
                            docId = UploadDocument(e2.Cells(2).Value)
                            docsUpladed.Add(docId)
                            e2.Cells(3).Value = docId
                            e2.Cells(0).Value = 0
                        End If
                    End If
                Next

                .optionalDocumentStorageID = docsUpladed
            End With

            Dim res As New JALROVIORequestSearchResponse()
            ' The reply's success flag, order ID, status list and error message decide what
            ' follows.
            res = JsonConvert.DeserializeObject(Of JALROVIORequestSearchResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/JALROVIORequestSearch", JsonConvert.SerializeObject(request)))

            If res.success Then
                MessageBox.Show(uxProducts.Text & " successfully ordered.")

                ' Records the order as a required item: product plus " Search - JalsaLor", the
                ' partner marker, today as MM/dd/yyyy, the need-by date text, the notes and the
                ' new order ID. A non-zero status from AddRecord is shown as an error code.
                Dim cdm As New CritItemsDAL(args(2), dbEngine)
                Dim c As ccLink.CRITITEM = cdm.Initialize_Field_Values

                c.TYPE = uxProducts.Text & " Search - JalsaLor"
                c.NAMEADDRX = "JALROVIO"
                c.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                c.CRITDATE = uxNeedByDatePicker.Text
                c.NOTES = uxInstructionsTextBox.Text.Trim
                c.OrderID = res.orderId

                Dim iStat As Integer = cdm.AddRecord(c, args(1).Trim)

                If iStat <> 0 Then
                    MessageBox.Show("Error: " + iStat.ToString + " adding record to required items.")
                End If

                ' Reloads the order grid so that the new order appears.
                If TitleSearchDocsThread.IsBusy <> True Then
                    rbOrdersWaitingbar.Visible = True
                    rbOrdersWaitingbar.StartWaiting()
                    TitleSearchDocsThread.RunWorkerAsync()
                End If
            Else
                errorDesc = "**ERROR**"
                ' The failure message lists every status description and then the error message,
                ' each on its own line.
                Dim Msg As String = "Could not submit " & uxProducts.Text & " Search" & vbCrLf

                If res.status IsNot Nothing Then
                    For Each s As STATUS In res.status
                        Msg = Msg & s.StatusDescription & vbCrLf
                    Next
                End If

                If res.ErrorMessage IsNot Nothing Then
                    Msg = Msg & res.ErrorMessage & vbCrLf
                End If

                MsgBox(Msg, MsgBoxStyle.Critical, Text)
            End If
        Catch ex As Exception
            MsgBox("Could not submit title search" & vbCrLf & ex.Message, MsgBoxStyle.Critical, Text)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Any exception is only written to the console, which leaves
    ''' e.Result Nothing, and the completed handler then changes nothing.
    ''' </summary>
    Private Sub TitleSearchDocsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles TitleSearchDocsThread.DoWork
        Try
            Dim titleOrdersList As List(Of TitleSearch) = Nothing
            Dim req As TitleSearchGetDocumentsRequest = New TitleSearchGetDocumentsRequest

            req.ClientNo = args(0)
            req.FileNo = args(1).Trim
            req.TitleSearchPartner = partner
            req.EmailID = creds.userName

            titleOrdersList = JsonConvert.DeserializeObject(Of List(Of TitleSearch))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/TitleSearch/GetTitleSearchDocumentsByPartner", JsonConvert.SerializeObject(req)))

            For Each t As TitleSearch In titleOrdersList
                ' An order ID that contains "-" is also used as the order number.
                If t.OrderID.Contains("-") = True Then
                    t.OrderNumber = t.OrderID
                End If

                ' A back-title order with ID 77 becomes "Back Title-77"; the grid's
                ' StartsWith("back title") checks still match after the suffix.
                If t.RequestType.ToLower = "back title" Then
                    t.RequestType = t.RequestType & "-" & t.OrderID
                End If
            Next

            e.Result = titleOrdersList
        Catch exp As Exception
            Console.WriteLine(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the orders, selects the first row and sizes the columns, then looks for the newest
    ''' finished clear-to-go order to fill the result panel.
    ''' </summary>
    Private Sub TitleSearchDocsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles TitleSearchDocsThread.RunWorkerCompleted
        If e.Result IsNot Nothing Then
            Dim partnerResponseList As List(Of TitleSearch) = e.Result
            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = partnerResponseList

            If partnerResponseList.Count > 0 Then
                uxTitleSearchDocumentsGridView.ChildRows.Item(0).IsCurrent = True
            End If

            HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)

            rbOrdersWaitingbar.StopWaiting()
            rbOrdersWaitingbar.Visible = False

            If partnerResponseList IsNot Nothing AndAlso partnerResponseList.Count > 0 Then
                ' Only clear-to-go orders ("CLEAR2GO" or "C2GO", any case) whose status is exactly
                ' "Complete" or "Processed" are kept, newest ID first.
                Dim resList As List(Of TitleSearch) = (From p In partnerResponseList
                                                       Where (p.RequestType.ToUpper = "CLEAR2GO" OrElse p.RequestType.ToUpper = "C2GO") AndAlso
                                                       (p.OrderStatus = "Complete" OrElse p.OrderStatus = "Processed")
                                                       Select p).OrderByDescending(Function(i) i.id).ToList()

                If resList IsNot Nothing AndAlso resList.Count > 0 Then
                    For Each r As TitleSearch In resList
                        'get c2go details
                        Dim req = New With {.emailAddress = creds.userName, .ccMasterID = ccMasterId, .ClientID = clientId, .TitleSearchID = r.id}
                        ' Each request is made on the UI thread. A reply that is not successful
                        ' moves on to the next older order; the first successful one ends the loop
                        ' whatever it holds.
                        Dim c2goResponse As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance/GetClearToGoData", JsonConvert.SerializeObject(req)))

                        If c2goResponse.success = True Then
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(C2GoRes))

                            ' The XML result comes back in the reply's orderId field and is
                            ' deserialized into c2go.
                            Using reader As TextReader = New StringReader(c2goResponse.orderId)
                                c2go = serializer.Deserialize(reader)
                            End Using

                            If c2go Is Nothing Then
                                Exit For
                            End If

                            pnlC2Go.Visible = True

                            lblLevel.Text = c2go.result

                            ' The result's leading word picks the image: Streamline green, Search
                            ' grey, Exam yellow, Traditional orange. Any other text keeps the
                            ' panel and label but leaves the image unchanged.
                            If c2go.result.StartsWith("Streamline") Then
                                uxLevelImage.Image = My.Resources.GreenCircle
                            ElseIf c2go.result.StartsWith("Search") Then
                                uxLevelImage.Image = My.Resources.greycircle
                            ElseIf c2go.result.StartsWith("Exam") Then
                                uxLevelImage.Image = My.Resources.Yellow
                            ElseIf c2go.result.StartsWith("Traditional") Then
                                uxLevelImage.Image = My.Resources.Orange
                            Else
                                Exit For
                            End If

                            Exit For
                        End If
                    Next
                End If
            End If

            ' The rule is created with Enabled False, so it does not color the View cells.
            Dim myExp As New Telerik.WinControls.UI.ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
            myExp.Enabled = False
            myExp.CellBackColor = Color.SkyBlue
            uxTitleSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(myExp)
        End If

    End Sub

    ''' <summary>
    ''' Hides the acceptance box, fetches the chosen product's disclaimer and, when the reply asks
    ''' for acceptance, disables submit until the box is checked.
    ''' </summary>
    Private Sub GetDisclaimer()
        uxAcceptDisclaimer.Visible = False

        Using New WaitCursor()
            ' Any exception is swallowed, leaving the disclaimer text and submit button as they
            ' were; a failed reply does the same.
            Try
                Dim req As JALROVIODisclaimerRequest = New JALROVIODisclaimerRequest()
                req.productIDCode = uxProducts.SelectedValue
                req.productName = uxProducts.Text
                req.emailID = creds.userName
                req.ClientID = clientId

                Dim response As JALROVIODisclaimerResponse = JsonConvert.DeserializeObject(Of JALROVIODisclaimerResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/JALROVIOGetDisclaimer", JsonConvert.SerializeObject(req)))

                If response.success Then
                    ' Wrapped in html tags so the label renders it as formatted text in the given
                    ' color and size.
                    uxDisclosure.Text = "<html><span style=""color:#040203;font-size:10pt;"">" & response.disclaimer & "</span></html>"
                    ' Width is limited to the panel's width minus 20 so the text wraps; a height
                    ' of 0 sets no height limit.
                    uxDisclosure.MaximumSize = New Size(RadScrollablePanel1.Width - 20, 0)

                    If response.disclaimerCheckbox Then
                        uxAcceptDisclaimer.Visible = True
                        ' "&" is doubled so the checkbox shows it as itself instead of treating it
                        ' as a mnemonic marker.
                        uxAcceptDisclaimer.Text = response.disclaimercheckboxText.Replace("&", "&&")
                        uxRequestTitleSearch.Enabled = False
                    Else
                        uxRequestTitleSearch.Enabled = True
                    End If
                End If
            Catch exp As Exception
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Also fires when the product load rebinds and selects a product, so each new product list
    ''' fetches its disclaimer.
    ''' </summary>
    Private Sub uxProducts_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxProducts.SelectedIndexChanged
        If uxProducts.SelectedValue IsNot Nothing Then
            GetDisclaimer()
        End If
    End Sub

    ''' <summary>
    ''' Moves the highlighted item: a new item with the same Text and Value is added to the selected
    ''' list and the original is removed.
    ''' </summary>
    Private Sub uxAddSingle_Click(sender As Object, e As EventArgs) Handles uxAddSingle.Click
        Dim item As RadListDataItem = uxMunicipalSearchTypesAvailable.SelectedItem

        If item IsNot Nothing Then
            Dim item2 As New RadListDataItem

            item2.Text = item.Text
            item2.Value = item.Value
            uxMunicipalSearchTypesSelected.Items.Add(item2)
            uxMunicipalSearchTypesAvailable.Items.Remove(item)
        End If
    End Sub

    ''' <summary>
    ''' Copies every item first and clears the source afterwards, because removing items inside the
    ''' For Each would change the collection being enumerated.
    ''' </summary>
    Private Sub uxAddAll_Click(sender As Object, e As EventArgs) Handles uxAddAll.Click
        For Each item As RadListDataItem In uxMunicipalSearchTypesAvailable.Items
            Dim item2 As New RadListDataItem

            item2.Text = item.Text
            item2.Value = item.Value
            uxMunicipalSearchTypesSelected.Items.Add(item2)
        Next

        uxMunicipalSearchTypesAvailable.Items.Clear()
    End Sub

    ''' <summary>
    ''' The reverse move, back into the available list.
    ''' </summary>
    Private Sub uxRemoveSingle_Click(sender As Object, e As EventArgs) Handles uxRemoveSingle.Click
        Dim item As RadListDataItem = uxMunicipalSearchTypesSelected.SelectedItem

        If item IsNot Nothing Then
            Dim item2 As New RadListDataItem

            item2.Text = item.Text
            item2.Value = item.Value
            uxMunicipalSearchTypesAvailable.Items.Add(item2)
            uxMunicipalSearchTypesSelected.Items.Remove(item)
        End If
    End Sub

    ''' <summary>
    ''' Copy-then-clear, like adding all, in the other direction.
    ''' </summary>
    Private Sub uxRemoveAll_Click(sender As Object, e As EventArgs) Handles uxRemoveAll.Click
        For Each item As RadListDataItem In uxMunicipalSearchTypesSelected.Items
            Dim item2 As New RadListDataItem

            item2.Text = item.Text
            item2.Value = item.Value
            uxMunicipalSearchTypesAvailable.Items.Add(item2)
        Next

        uxMunicipalSearchTypesSelected.Items.Clear()
    End Sub

    ''' <summary>
    ''' Shows the upload dialog modally, then looks up the stored document's ID by file name alone,
    ''' so "C:\docs\deed.pdf" is looked up as "deed.pdf". Returns 0 when anything throws.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Int64
        Dim iDocID As Int64 = 0

        Try
            Using d As New RadForm1()
                d.creds = creds
                d.uploadDocumentFullName = docName
                d.ccMasterId = ccMasterId
                d.clientId = clientId

                d.ShowDialog()
            End Using

            ' The lookup runs however the dialog was closed.
            iDocID = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try


        Return iDocID
    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The file dialog starts in the file's archive folder: args(2), "Archive Documents\", then
        ' the file number made safe as a file name.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The helper merges the picked files into the existing list. DataSource is set to Nothing
        ' first so the grid rebinds even though the same list object comes back.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows.Item(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Submit is enabled only while the disclaimer box is checked.
    ''' </summary>
    Private Sub uxAcceptDisclaimer_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAcceptDisclaimer.ToggleStateChanged
        If args.ToggleState = ToggleState.On Then
            uxRequestTitleSearch.Enabled = True
        Else
            uxRequestTitleSearch.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each popup is sized once per data load; a zero width means not measured yet. GetProducts
    ''' resets the product and property-type widths when their items change.
    ''' </summary>
    Private Sub uxOffice_PopupOpened(sender As Object, e As EventArgs) Handles uxOffice.PopupOpened
        If _widestOffice = 0 Then
            _widestOffice = HelperFunctions.ResizeDropDownWindow(uxOffice)
        End If
    End Sub

    Private Sub uxUnderwriter_PopupOpened(sender As Object, e As EventArgs) Handles uxUnderwriter.PopupOpened
        If _widestUnderwriter = 0 Then
            _widestUnderwriter = HelperFunctions.ResizeDropDownWindow(uxUnderwriter)
        End If
    End Sub

    Private Sub uxTransactionTypes_PopupOpened(sender As Object, e As EventArgs) Handles uxTransactionTypes.PopupOpened
        If _widestTransaction = 0 Then
            _widestTransaction = HelperFunctions.ResizeDropDownWindow(uxTransactionTypes)
        End If
    End Sub

    Private Sub uxBusinessSegment_PopupOpened(sender As Object, e As EventArgs) Handles uxBusinessSegment.PopupOpened
        If _widestBusiness = 0 Then
            _widestBusiness = HelperFunctions.ResizeDropDownWindow(uxBusinessSegment)
        End If
    End Sub

    Private Sub uxProducts_PopupOpened(sender As Object, e As EventArgs) Handles uxProducts.PopupOpened
        If _widestProduct = 0 Then
            _widestProduct = HelperFunctions.ResizeDropDownWindow(uxProducts)
        End If
    End Sub

    Private Sub uxPropertyTypes_PopupOpened(sender As Object, e As EventArgs) Handles uxPropertyTypes.PopupOpened
        If _widestPropertyType = 0 Then
            _widestPropertyType = HelperFunctions.ResizeDropDownWindow(uxPropertyTypes)
        End If
    End Sub

    Private Sub uxSearchTypes_PopupOpened(sender As Object, e As EventArgs) Handles uxSearchTypes.PopupOpened
        If _widestSearchType = 0 Then
            _widestSearchType = HelperFunctions.ResizeDropDownWindow(uxSearchTypes)
        End If
    End Sub

    ''' <summary>
    ''' Each list item uses the combo's own font.
    ''' </summary>
    Private Sub uxUnderwriter_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxUnderwriter.VisualListItemFormatting
        args.VisualItem.Font = uxUnderwriter.Font
    End Sub

    Private Sub uxOffice_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOffice.VisualListItemFormatting
        args.VisualItem.Font = uxOffice.Font
    End Sub

    Private Sub uxTransactionTypes_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxTransactionTypes.VisualListItemFormatting
        args.VisualItem.Font = uxTransactionTypes.Font
    End Sub

    Private Sub uxBusinessSegment_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxBusinessSegment.VisualListItemFormatting
        args.VisualItem.Font = uxBusinessSegment.Font
    End Sub

    Private Sub uxProducts_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxProducts.VisualListItemFormatting
        args.VisualItem.Font = uxProducts.Font
    End Sub

    Private Sub uxPropertyTypes_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxPropertyTypes.VisualListItemFormatting
        args.VisualItem.Font = uxPropertyTypes.Font
    End Sub

    Private Sub uxSearchTypes_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxSearchTypes.VisualListItemFormatting
        args.VisualItem.Font = uxSearchTypes.Font
    End Sub

    ''' <summary>
    ''' Puts a file-type icon before each attachment name; icons are cached in ImageList1 keyed by
    ''' extension, so each extension is looked up once.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim ext As String = Path.GetExtension(e.CellElement.Text)

            ' A name without an extension gives an empty extension, which becomes "." so that all
            ' such files share one cache key.
            If ext.IndexOf(".") = -1 Then
                ext = "." & ext
            End If

            If ImageList1.Images.ContainsKey(ext) = False Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
            End If

            'note cell text is diplayed normally
            e.CellElement.Image = ImageList1.Images(ext)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' The grid reuses cell elements across columns, so other columns clear the image
            ' settings that a DocName cell may have left on the element.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' After the credentials dialog returns, offices and underwriters are loaded again for the
    ''' chosen firm.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        uxInitializeWaitingBar.StartWaiting()
        uxInitializeWaitingBar.Visible = True
        ' A load already running only sets the flag, and the completed handler starts the reload
        ' when that load ends.
        If _loadFirmOfficeThread.IsBusy Then reloadFirmOffices = True Else _loadFirmOfficeThread.RunWorkerAsync("1")
    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        Process.Start("http://webinar.teltenex.com/tutorial.html")
    End Sub

    ''' <summary>
    ''' Handles both firm combos. Changes made while bLoading is set, or while neither combo has a
    ''' non-empty value, start nothing.
    ''' </summary>
    Private Sub uxFirm_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxFirm.SelectedIndexChanged, uxBTFirm.SelectedIndexChanged
        Dim dropDown As RadDropDownList = sender

        If bLoading = False AndAlso ((uxFirm.SelectedItem IsNot Nothing AndAlso uxFirm.SelectedValue <> String.Empty) OrElse (uxBTFirm.SelectedItem IsNot Nothing AndAlso uxBTFirm.SelectedValue <> String.Empty)) Then
            uxInitializeWaitingBar.StartWaiting()
            uxInitializeWaitingBar.Visible = True
            If _loadFirmOfficeThread.IsBusy Then reloadFirmOffices = True Else _loadFirmOfficeThread.RunWorkerAsync("1")
        End If
    End Sub

    ''' <summary>
    ''' Both handlers need a real office (not the "-1" placeholder) and an underwriter before
    ''' transaction types and segments are loaded.
    ''' </summary>
    Private Sub uxOffice_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxOffice.SelectedIndexChanged
        If uxOffice.SelectedValue <> Nothing AndAlso uxOffice.SelectedValue <> "-1" AndAlso uxUnderwriter.SelectedValue <> Nothing Then
            GetTransactionBusSegments()
        End If
    End Sub

    Private Sub uxUnderwriter_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxUnderwriter.SelectedIndexChanged
        If uxOffice.SelectedValue <> Nothing AndAlso uxOffice.SelectedValue <> "-1" AndAlso uxUnderwriter.SelectedValue <> Nothing Then
            GetTransactionBusSegments()
        End If
    End Sub

    ''' <summary>
    ''' Items keep the dictionary's enumeration order, key as Name and value as Value.
    ''' </summary>
    Private Function DictionaryToNameValue(ByVal dict As Dictionary(Of String, String)) As List(Of NameValue)
        Dim nvList As New List(Of NameValue)

        For Each key As String In dict.Keys
            nvList.Add(New NameValue(key, dict(key)))
        Next

        Return nvList
    End Function

    ''' <summary>
    ''' Matches the two clear-to-go spellings case-insensitively; such orders lose their Update and
    ''' notes buttons and skip the received-date update on refresh.
    ''' </summary>
    Private Function isClearToGo(ByVal requestType As String) As Boolean
        Dim retVal As Boolean
        requestType = requestType.ToUpper()

        If requestType = "CLEAR2GO" OrElse requestType = "C2GO" Then
            retVal = True
        Else
            retVal = False
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Decides for each row which command buttons show: each cell starts hidden and is shown only
    ''' for parent orders (ParentOrderID equal to OrderID) that are not back title.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        Dim columnName As String = e.CellElement.ColumnInfo.Name
        Dim tit As ccLink.TitleSearch = e.Row.DataBoundItem

        ' Refresh also needs a status of processed or complete (any case), and its caption shows
        ' how many partner responses are stored for the order.
        If columnName = "Refresh" Then
            e.CellElement.Visibility = ElementVisibility.Hidden

            If Not tit.RequestType.ToLower.StartsWith("back title") Then
                If tit.ParentOrderID = tit.OrderID Then
                    If tit.OrderStatus.ToLower = "processed" OrElse tit.OrderStatus.ToLower = "complete" Then
                        'find response in tbltitlepartnerresponse
                        e.CellElement.Visibility = ElementVisibility.Visible
                        Dim titleResponse As tblTitlePartnerResponse() = Nothing
                        Dim list As List(Of tblTitlePartnerResponse)

                        Using client As New TelteNexClient()
                            ' The count comes from a service call made during formatting, which
                            ' fetches every response for this file and then filters them by the
                            ' row's OrderId; two responses give "Refresh (2)".
                            titleResponse = client.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                        End Using

                        list = titleResponse.ToList.Where(Function(i) i.OrderId = tit.OrderID).ToList
                        CType(e.CellElement, RadItem).Text = "Refresh (" & list.Count & ")"

                        If CType(e.CellElement, GridCommandCellElement) IsNot Nothing Then
                            CType(e.CellElement.Children(0), RadButtonElement).Text = "Refresh (" & list.Count & ")"
                        End If
                    Else
                        e.CellElement.Visibility = ElementVisibility.Hidden
                    End If
                End If
            End If
        ElseIf columnName = "RequestResponse" Then
            ' The request/response viewer shows for every non-back-title parent order, clear-to-go
            ' included.
            e.CellElement.Visibility = ElementVisibility.Hidden

            If tit.ParentOrderID = tit.OrderID AndAlso Not tit.RequestType.ToLower.StartsWith("back title") Then
                e.CellElement.Visibility = ElementVisibility.Visible
            End If

        ElseIf columnName = "Update" Then
            e.CellElement.Visibility = ElementVisibility.Hidden

            ' Update and notes show only for parent orders that are neither clear-to-go nor back
            ' title.
            If tit.ParentOrderID = tit.OrderID AndAlso Not isClearToGo(tit.RequestType) AndAlso Not tit.RequestType.ToLower.StartsWith("back title") Then
                e.CellElement.Visibility = ElementVisibility.Visible
            End If

        ElseIf columnName = "NotesDocs" Then
            e.CellElement.Visibility = ElementVisibility.Hidden

            If tit.ParentOrderID = tit.OrderID AndAlso Not isClearToGo(tit.RequestType) AndAlso Not tit.RequestType.ToLower.StartsWith("back title") Then
                e.CellElement.Visibility = ElementVisibility.Visible
            End If

        ElseIf columnName = "View" AndAlso Not tit.RequestType.ToLower.StartsWith("back title") Then
            ' For back-title rows this branch is not entered, so the View cell's visibility is not
            ' set here.
            e.CellElement.Visibility = ElementVisibility.Hidden

            If tit.ParentOrderID = tit.OrderID Then
                e.CellElement.Visibility = ElementVisibility.Visible
            End If
        End If

        ' Exact type match: for command cells whose button has an image, fill and border are
        ' collapsed so that only the image shows.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim gce As GridCommandCellElement = e.CellElement
            Dim button As RadButtonElement = e.CellElement.Children(0)

            If gce IsNot Nothing AndAlso button.Image IsNot Nothing Then
                gce.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                gce.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each button opens a modal form for the clicked row; only Update reloads the order list
    ''' afterwards.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Select Case e.Column.Name
            Case "View"
                Using d As New JalsaLorDocuments()
                    d.args = args
                    d.partnerName = "JALROVIO"
                    d.creds = creds
                    d.credsCollab = credsCollab
                    ' Documents are opened for the row's parent order, not the row's own order.
                    d.orderId = e.Row.Cells("ParentOrderId").Value
                    d.clientId = clientId
                    d.ccMasterId = ccMasterId
                    d.dbEngine = dbEngine
                    d.ShowDialog()
                End Using
            Case "Update"
                Using fAUpdate As New JalsaLorUpdate
                    fAUpdate.args = args
                    fAUpdate.dbEngine = dbEngine
                    fAUpdate.creds = creds
                    fAUpdate.docsInCloud = docsInCloud
                    fAUpdate.orderId = e.Row.Cells("OrderId").Value
                    fAUpdate.parentOrderId = e.Row.Cells("ParentOrderId").Value
                    fAUpdate.ClientID = clientId
                    fAUpdate.ccMasterID = ccMasterId
                    fAUpdate.ShowDialog()
                End Using

                ' Reloads the order list after the update dialog in case its status changed.
                If TitleSearchDocsThread.IsBusy <> True Then
                    rbOrdersWaitingbar.Visible = True
                    rbOrdersWaitingbar.StartWaiting()
                    TitleSearchDocsThread.RunWorkerAsync()
                End If
            Case "Refresh"
                ' The bound TitleSearch item of the row is used directly.
                Dim row2 As TitleSearch = e.Row.DataBoundItem
                RefreshOrderStatus(row2)
            Case "NotesDocs"
                Using ud As New RennoMexNotesDocuments
                    ud.args = args
                    ud.creds = creds
                    ud.ccMasterId = ccMasterId
                    ud.clientId = clientId
                    ud.docsInCloud = docsInCloud
                    ud.ShowDialog()
                End Using
            Case "RequestResponse"
                Using frmRes As New frmViewReqResponse

                    Dim row1 As TitleSearch = e.Row.DataBoundItem
                    frmRes.ccMasterID = ccMasterId
                    frmRes.clientID = clientId
                    frmRes.rType = RequestType.Title
                    frmRes.args = args
                    frmRes.Partner = partner
                    frmRes.orderId = row1.OrderID
                    frmRes.ShowDialog()

                End Using
        End Select
    End Sub

    ''' <summary>
    ''' Fetches the stored partner responses for this file, keeps those for the row's order and
    ''' shows them in the difference dialog, which opens even when none match.
    ''' </summary>
    Private Sub RefreshOrderStatus(ByVal row As TitleSearch)
        Try
            Dim titleResponse As tblTitlePartnerResponse() = Nothing
            Dim list As List(Of tblTitlePartnerResponse)

            Using client As New TelteNexClient()
                titleResponse = client.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
            End Using

            list = titleResponse.Where(Function(i) i.OrderId = row.OrderID).ToList

            ' For an order with responses that is not clear-to-go, the matching required item is
            ' marked received now.
            If list.Count > 0 AndAlso Not isClearToGo(row.RequestType) Then
                Dim cdm As New CritItemsDAL(args(2), dbEngine)
                cdm.UpdateRecordReceivedDate(list(0).OrderId, Now, args(1).Trim)

                ' When the client has opted in, the order's number becomes the commitment number
                ' on the file's commitment record; an empty number or a missing record leaves it
                ' unchanged.
                If DoesClientWantToUpdateJalsaLorCommitmentNumber() = True Then
                    Dim commitNo As String = GetOrderNumberFromOrderId(list(0).OrderId)

                    If commitNo <> String.Empty Then
                        Dim tm As New TiCommitsDAL(args(2), dbEngine)
                        Dim cm As TICOMMIT = tm.GetRecord(args(1).Trim)

                        If cm IsNot Nothing Then
                            cm.COMMITNO = commitNo
                            tm.UpdateRecord(cm, args(1).Trim)
                        End If
                    End If
                End If
            End If

            ' Opened with the filtered responses whether or not the updates above ran.
            Using d As New JalsaLorDifference()
                d.args = args
                d.responses = list.ToArray
                d.dbEngine = dbEngine
                d.ShowDialog()
            End Using
        Catch exp As Exception
            MessageBox.Show("Error Refreshing order" & vbCrLf & exp.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    ''' <summary>
    ''' The reply is a JSON string that VB converts to Boolean; text that is not a Boolean throws, a
    ''' message is shown, and False is returned.
    ''' </summary>
    Private Function DoesClientWantToUpdateJalsaLorCommitmentNumber() As Boolean
        Dim retVal As Boolean = False

        Try
            retVal = JsonConvert.DeserializeObject(Of String)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "user/doesClientWantToUpdateJalsaLorCommitmentNumber?clientId=" & clientId.ToString, ""))
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at DoesClientWantToUpdateJalsaLorCommitmentNumber")
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns an empty string on any failure, which makes the caller skip the commitment update.
    ''' </summary>
    Private Function GetOrderNumberFromOrderId(ByVal orderId As Int64) As String
        Dim retVal As String = String.Empty

        Try
            retVal = JsonConvert.DeserializeObject(Of String)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "file/TitleSearch/GetTitleOrderNumberByOrderID?orderID=" & orderId.ToString & "&clientId=" & clientId.ToString, ""))
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at GetOrderNumberFromOrderId")
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Loads products only once office and firm hold real values (not "-1"), transaction type,
    ''' segment and underwriter are chosen, and no rebinding is in progress.
    ''' </summary>
    Private Sub GetProducts_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxTransactionTypes.SelectedIndexChanged, uxBusinessSegment.SelectedIndexChanged
        If uxOffice.SelectedValue IsNot Nothing AndAlso uxOffice.SelectedValue <> -1 AndAlso uxFirm.SelectedValue IsNot Nothing AndAlso uxFirm.SelectedValue <> -1 AndAlso uxTransactionTypes.SelectedValue IsNot Nothing AndAlso uxBusinessSegment.SelectedValue IsNot Nothing AndAlso uxUnderwriter.SelectedValue IsNot Nothing AndAlso bLoading = False Then
            GetProducts()
        End If
    End Sub

    Private Sub GetProducts()
        ' New product and property-type lists need their popups measured again.
        _widestProduct = 0
        _widestPropertyType = 0

        ' Guards callers that skip the handler's checks.
        If uxOffice.SelectedValue Is Nothing OrElse uxOffice.SelectedValue = "-1" Then
            MsgBox("Please select office", MsgBoxStyle.Critical, Text)
            Return
        End If

        Using New WaitCursor()
            Try
                Dim request As New JALROVIOProductPropTypeRequest
                request.businessSegment = uxBusinessSegment.SelectedValue
                request.transactionType = uxTransactionTypes.SelectedValue
                request.emailID = creds.userName
                request.officeID = uxOffice.SelectedValue
                request.underWriterCode = uxUnderwriter.SelectedItem.Value
                request.propertyState = HelperFunctions.StateNameToInitials(ccProps.PROPSTATE)
                request.ClientID = clientId
                request.ccMasterID = ccMasterId

                Dim response As New JALROVIOProductPropTypeResponse()
                response = JsonConvert.DeserializeObject(Of JALROVIOProductPropTypeResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/GetJALROVIOProductPropTypes", JsonConvert.SerializeObject(request)))

                If response.success = True Then
                    _productTypes = response.productTypes
                    uxProducts.DataSource = Nothing
                    uxProducts.DisplayMember = "ProductDescr"
                    uxProducts.ValueMember = "productIdCode"
                    ' Products are sorted by description; binding normally selects one, and the
                    ' index is forced to 0 only when it isn't already, which also starts the
                    ' disclaimer fetch.
                    uxProducts.DataSource = response.productTypes.OrderBy(Function(i) i.ProductDescr)

                    If uxProducts.SelectedIndex <> 0 Then
                        uxProducts.SelectedIndex = 0
                    End If

                    uxPropertyTypes.DisplayMember = "Value"
                    uxPropertyTypes.ValueMember = "Key"
                    uxPropertyTypes.DataSource = response.propTypes.OrderBy(Function(i) i.Value)

                    ' "Single Family Residence" is preferred when listed, otherwise the first type
                    ' in sorted order.
                    Dim foundProp As RadListDataItem = uxPropertyTypes.FindItemExact("Single Family Residence", False)

                    If foundProp IsNot Nothing Then
                        uxPropertyTypes.SelectedIndex = foundProp.Index
                    Else
                        uxPropertyTypes.SelectedIndex = 0
                    End If
                Else
                    errorDesc = "**ERROR**"
                    MessageBox.Show("Could not load Product Types" & vbCrLf & response.ErrorMessage)
                End If
            Catch exp As Exception
                MessageBox.Show("Could not load Product Types" & vbCrLf & exp.Message)
                errorDesc = "**ERROR**"
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Shows the last clear-to-go result read with the order list; mode 1 passes the result in,
    ''' while submit uses mode 0 to collect SSNs.
    ''' </summary>
    Private Sub uxViewC2GoDetails_Click(sender As Object, e As EventArgs) Handles uxViewC2GoDetails.Click
        Dim frm As New RennoMexClear2Gofrm()
        frm.args = args
        frm.frmType = 1
        frm.clear2GoResult = c2go
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the back-title search from the filled fields only; empty text boxes leave their
    ''' request members unset.
    ''' </summary>
    Private Sub uxSubmitBackTItle_Click(sender As Object, e As EventArgs) Handles uxSubmitBackTItle.Click
        Dim request As BackTitleRequest = New BackTitleRequest

        If String.IsNullOrEmpty(txtAPN.Text) = False Then
            request.APN = txtAPN.Text
        End If

        If String.IsNullOrEmpty(txtLastName.Text) = False Then
            request.lastName = txtLastName.Text
        End If

        If String.IsNullOrEmpty(txtStreetNum.Text) = False Then
            request.streetNum = txtStreetNum.Text
        End If

        If String.IsNullOrEmpty(txtStreetName.Text) = False Then
            request.streetName = txtStreetName.Text
        End If

        If String.IsNullOrEmpty(txtCity.Text) = False Then
            request.city = txtCity.Text
        End If

        If String.IsNullOrEmpty(txtCondo.Text) = False Then
            request.condoSubdiv = txtCondo.Text
        End If

        If String.IsNullOrEmpty(txtZipCode.Text) = False Then
            request.zipCode = txtZipCode.Text
        End If

        If String.IsNullOrEmpty(txtUnit.Text) = False Then
            request.unitLot = txtUnit.Text
        End If

        If String.IsNullOrEmpty(txtBlock.Text) = False Then
            request.block = txtBlock.Text
        End If

        If String.IsNullOrEmpty(txtSection.Text) = False Then
            request.section = txtSection.Text
        End If

        If String.IsNullOrEmpty(txtDistrict.Text) = False Then
            request.district = txtDistrict.Text
        End If

        If String.IsNullOrEmpty(txtBook.Text) = False Then
            request.platBook = txtBook.Text
        End If

        If String.IsNullOrEmpty(txtPage.Text) = False Then
            request.platpage = txtPage.Text
        End If

        If String.IsNullOrEmpty(txtLegal.Text) = False Then
            request.briefLegal = txtLegal.Text
        End If

        If String.IsNullOrEmpty(txtFileNum.Text) = False Then
            request.fileNum = txtFileNum.Text
        End If

        If String.IsNullOrEmpty(txtPolicyNum.Text) = False Then
            request.policyNumber = txtPolicyNum.Text
        End If

        ' Dates still at DateTime.MinValue, such as the empty values set on load, are not sent.
        If txtPolicyFrom.Value <> DateTime.MinValue Then
            request.policyDateFrom = txtPolicyFrom.Value
        End If

        If txtPolicyTo.Value <> DateTime.MinValue Then
            request.policyDateTo = txtPolicyTo.Value
        End If

        ' The county at index 0 is never sent.
        If uxCounty.SelectedIndex <> 0 Then
            request.county = uxCounty.SelectedText
        End If

        request.emailAddress = creds.userName
        request.ClientID = clientId
        request.ccMasterID = ccMasterId
        request.fileNo = args(1)

        ' Firm, office and underwriter come from the back-title combos, not from the title tab.
        request.firmID = uxBTFirm.SelectedValue
        request.officeID = uxBTOffice.SelectedValue
        request.UWCode = uxBTUnderwriter.SelectedValue

        Dim response As BackTitleResponse = JsonConvert.DeserializeObject(Of BackTitleResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/JALROVIO/GetBackTitle", JsonConvert.SerializeObject(request)))

        ' On success the result form receives the reply and this form's context; the order list is
        ' reloaded only when that form asks for it.
        If response.success Then
            Dim frmDesc As New JalsaLorBackTitle With {.args = args, .clientID = clientId, .ccmasterID = ccMasterId, .docsInCloud = docsInCloud, .creds = creds, .uwcode = uxBTUnderwriter.SelectedValue, .firmID = uxBTFirm.SelectedValue, .officeID = uxBTOffice.SelectedValue, .response = response, .MRUBranch = MRUBranch, .dbEngine = dbEngine, .ccProps = ccProps}
            frmDesc.ShowDialog()

            If frmDesc.refreshOrders Then
                If TitleSearchDocsThread.IsBusy <> True Then
                    rbOrdersWaitingbar.Visible = True
                    rbOrdersWaitingbar.StartWaiting()
                    TitleSearchDocsThread.RunWorkerAsync()
                End If
            End If
        Else
            MsgBox(response.ErrorMessage, MsgBoxStyle.Critical, Text)
        End If
    End Sub

    ''' <summary>
    ''' The first visit to the back-title tab loads firms and counties; later visits do nothing
    ''' because Counties is then set.
    ''' </summary>
    Private Sub uxTabs_SelectedPageChanged(sender As Object, e As EventArgs) Handles uxTabs.SelectedPageChanged
        If uxTabs.SelectedPage Is Me.uxTabBackTitle AndAlso Counties Is Nothing Then
            uxBTInitializingBar.Visible = True
            uxBTInitializingBar.StartWaiting()
            ' A firm load still running (the form's first) hands its result to this tab when it ends.
            If Not _loadFirmOfficeThread.IsBusy Then _loadFirmOfficeThread.RunWorkerAsync("0")

            ' Fetched synchronously on the UI thread with the email escaped for the query string.
            ' If the reply deserializes to Nothing, Counties stays Nothing and the next visit
            ' tries again.
            Counties = JsonConvert.DeserializeObject(Of List(Of AgentNetTypeData))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TItle/JALROVIO/GetCountiesByState?StateCode=" & propertyState & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId, ""))
            uxCounty.DisplayMember = "Description"
            uxCounty.ValueMember = "Description"
            uxCounty.DataSource = Counties

            ' The property's county, upper-cased, is matched exactly against each county's text to
            ' preselect it.
            Dim defCounty As String = ccProps.PROPCOUNTY.ToUpper

            For Each t As RadListDataItem In uxCounty.Items
                If t.Text = defCounty Then
                    t.Selected = True
                    Exit For
                End If
            Next
        End If
    End Sub
End Class
