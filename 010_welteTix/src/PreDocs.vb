' A Telerik WinForms screen that gathers one closing file's data and sends a document order for
' selected buyers and sellers to a partner web API. It reads the master record, property,
' underwriter and buyer/seller rows through data-access classes keyed by args(1) and args(2). It
' fetches existing orders over the API on background workers, and the workers' completion handlers
' fill the grid, the lists and shared fields. The submit click reads those fields: orderID from
' the last order load decides Submit versus Update, and the buyers/sellers lists decide which
' records are sent. args, creds, clientId, ccMasterId, partner and dbEngine must be set before the
' form loads.
Option Explicit On

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports Newtonsoft.Json

Public Class PreDocs
    ''' <summary>
    ''' Load and LoadForm read args(1) as the record key (trimmed), args(2) as the data path, and
    ''' args(3) and args(4) as contact name and email, so the array needs at least five entries.
    ''' </summary>
    Public args() As String
    Public section As String = String.Empty
    Public partner As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing

    Public errorDesc As String = "**SUCCESS**"
    Public logo As System.Drawing.Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0

    Public docsInCloud As Boolean = False

#Region "Private Variables"
    Private _docs As New List(Of AttachDocuments)
    Private daysBeforeClosing As Integer = 3
    Private daysAfterOrder As Integer = 5
    Private entCcMaster As ccLink.CCMASTER = Nothing
    Private propId As Long = 0
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty
    ''' <summary>
    ''' Responses for this file filtered to the "NextDeal" partner; the grid's cell formatting
    ''' counts them per order.
    ''' </summary>
    Private refreshResponses As List(Of ccLink.tblTitlePartnerResponse) = Nothing
    ''' <summary>
    ''' Filled by _bsThread_DoWork on the worker thread and read on the UI thread by the completion
    ''' handler and the submit click; LoadForm clears both before each run.
    ''' </summary>
    Private buyers As New List(Of ccLink.BSINFO)
    Private sellers As New List(Of ccLink.BSINFO)

    'The app will support one order for now.
    Private orderID As String = String.Empty

#End Region

#Region " Thread Handlers "

    Private WithEvents _propertyThread As New BackgroundWorker
    Private WithEvents _ordersThread As New BackgroundWorker
    Private WithEvents _bsThread As New BackgroundWorker
    Private WithEvents _savedDocumentsThread As New BackgroundWorker

    ''' <summary>
    ''' Synchronous version of the property lookup done by _propertyThread, run on the UI thread
    ''' from LoadForm; it also sets propId.
    ''' </summary>
    Private Sub LoadProperty()
        Dim pdal As New PropertyDAL(args(2), dbEngine)
        Dim entProperty As ccLink.PROPERTY = pdal.GetRecord(args(1).Trim, 1)
        propId = entProperty.PROPIDENT.Value
        uxStreetTextBox.Text = entProperty.PROPSTREET
        uxCityTextBox.Text = entProperty.PROPCITY
        uxStateTextBox.Text = entProperty.PROPSTATE
        uxZipTextBox.Text = entProperty.PROPZIP
        uxCountyTextBox.Text = entProperty.PROPCOUNTY
        uxSubcondoTextBox.Text = entProperty.SUBDCONDO
        uxParcelIdTextBox.Text = entProperty.PARCELID
        uxLegalTextBox.Text = entProperty.SHORTLEGAL
    End Sub

    ''' <summary>
    ''' Sets propId here on the worker thread and hands the record back through e.Result so the text
    ''' boxes are only touched in the completion handler on the UI thread.
    ''' </summary>
    Private Sub _propertyThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _propertyThread.DoWork
        Dim pdal As New PropertyDAL(args(2), dbEngine)
        Dim entProperty As ccLink.PROPERTY = pdal.GetRecord(args(1).Trim, 1)
        propId = entProperty.PROPIDENT.Value
        e.Result = entProperty
    End Sub

    ''' <summary>
    ''' e.Result is late-bound here, so the property names resolve at run time against the returned
    ''' record.
    ''' </summary>
    Private Sub _propertyThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        uxStreetTextBox.Text = e.Result.PROPSTREET
        uxCityTextBox.Text = e.Result.PROPCITY
        uxStateTextBox.Text = e.Result.PROPSTATE
        uxZipTextBox.Text = e.Result.PROPZIP
        uxCountyTextBox.Text = e.Result.PROPCOUNTY
        uxSubcondoTextBox.Text = e.Result.SUBDCONDO
        uxParcelIdTextBox.Text = e.Result.PARCELID
        uxLegalTextBox.Text = e.Result.SHORTLEGAL
    End Sub

    Private Sub _bsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _bsThread.DoWork
        Dim bsDal As New BsInfoDAL(args(2), dbEngine)
        Dim buyerOrSeller As List(Of ccLink.BSINFO) = bsDal.GetRecord(args(1).Trim)
        Dim cindex As Int32 = 0

        ' Rows are split by BSFLAG into buyers ("B") and sellers ("S"); any other flag is ignored,
        ' and each address is appended with a trailing ", ".
        For Each bs As ccLink.BSINFO In buyerOrSeller
            Select Case bs.BSFLAG
                Case "B"
                    buyers.Add(bs)
                    If bs.BSEMAIL1 <> String.Empty Then
                        bEmail &= bs.BSEMAIL1 & ", "
                    End If
                    If bs.BSEMAIL2 <> String.Empty Then
                        bEmail &= bs.BSEMAIL2 & ", "
                    End If
                    If bs.BSEMAIL3 <> String.Empty Then
                        bEmail &= bs.BSEMAIL3 & ", "
                    End If
                Case "S"
                    sellers.Add(bs)
                    ' Seller addresses are nested: BSEMAIL2 is added only when BSEMAIL1 is filled,
                    ' and BSEMAIL3 only when BSEMAIL2 is filled too.
                    If bs.BSEMAIL1 <> String.Empty Then
                        sEmail &= bs.BSEMAIL1 & ", "
                        If bs.BSEMAIL2 <> String.Empty Then
                            sEmail &= bs.BSEMAIL2 & ", "
                            If bs.BSEMAIL3 <> String.Empty Then
                                sEmail &= bs.BSEMAIL3 & ", "
                            End If
                        End If
                    End If
            End Select

        Next

        bEmail = bEmail.Trim
        cindex = bEmail.LastIndexOf(",")
        If cindex <> -1 Then
            bEmail = bEmail.Remove(cindex, 1).Insert(cindex, String.Empty)
        End If

        sEmail = sEmail.Trim
        cindex = sEmail.LastIndexOf(",")
        If cindex <> -1 Then
            sEmail = sEmail.Remove(cindex, 1).Insert(cindex, String.Empty)
        End If

    End Sub

    Private Sub _bsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail

        ' Only people with a first email address are listed, and each item's Tag keeps BSORDER so
        ' the submit click can map a checked item back to its record.
        uxBuyersListBox.Items.Clear()
        For Each b As ccLink.BSINFO In buyers
            If b.BSEMAIL1 <> String.Empty Then
                Dim itm As New Telerik.WinControls.UI.ListViewDataItem
                itm.Text = b.BSNAME & " (" & b.BSEMAIL1 & ")"
                itm.Tag = b.BSORDER
                uxBuyersListBox.Items.Add(itm)
            End If
        Next

        uxSellersListBox.Items.Clear()
        For Each s As ccLink.BSINFO In sellers
            If s.BSEMAIL1 <> String.Empty Then
                Dim itm As New Telerik.WinControls.UI.ListViewDataItem
                itm.Text = s.BSNAME & " (" & s.BSEMAIL1 & ")"
                itm.Tag = s.BSORDER
                uxSellersListBox.Items.Add(itm)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on a worker thread; an exception from the API call or from deserializing ends up in
    ''' e.Error for the completion handler.
    ''' </summary>
    Private Sub _ordersThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _ordersThread.DoWork
        Dim req As NextDealRequest
        Dim orders As NextDealOrders

        req = New NextDealRequest
        req.CCMasterID = ccMasterId
        req.ClientID = clientId
        req.emailAddress = creds.userName
        req.partner = partner

        orders = JsonConvert.DeserializeObject(Of NextDealOrders)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/NextDeal/DigitalDocs/GetOrders", JsonConvert.SerializeObject(req)))

        e.Result = orders
    End Sub

    Private Sub _ordersThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _ordersThread.RunWorkerCompleted
        ' e.Error is checked first because reading e.Result after a failed BackgroundWorker run
        ' throws.
        If e.Error IsNot Nothing Then
            MsgBox("Error loading orders : " & e.Error.Message)
            Exit Sub
        End If
        If e.Result IsNot Nothing Then
            Dim ord As NextDealOrders = CType(e.Result, NextDealOrders)
            If ord.success Then
                ' Cleared on every successful reload so a later submit is sent as "Submit" unless an
                ' order comes back below.
                orderID = String.Empty
                'get the latest response from the database
                Using db As New ccLink.TelteNexClient
                    ' Responses are read before the grid is bound below, so the CellFormatting
                    ' handler that runs during binding finds refreshResponses already filled.
                    refreshResponses = db.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId).ToList
                End Using

                refreshResponses = refreshResponses.Where(Function(i) i.Partner = "NextDeal").ToList

                uxNextDealOrders.DataSource = ord.orders
                If ord.orders IsNot Nothing Then
                    If ord.orders.Count > 0 Then
                        ' Only the first returned order sets the button caption, the link button's
                        ' URL and orderID, so a later submit is sent as "Update" for that order.
                        uxSubmitLienSearchButton.Text = "Update Order"
                        btnNextDealURI.Tag = ord.orders(0).NextDealURI
                        btnNextDealURI.Visible = True
                        orderID = ord.orders(0).orderID
                    End If
                End If
            Else
                MsgBox("Error loading orders : " & ord.ErrorMessage)
            End If
        End If
    End Sub

#End Region

#Region " Form Methods "
    Private Sub frmNextDeal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The caption shows the record key from args(1); creds must be set or the next line
        ' throws.
        Text = "PreDocs : " & args(1)
        uxUser.Text = creds.userName
        LoadForm()
    End Sub

    Private Sub LoadForm()
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        ' The docs-in-cloud label, separator and value are always collapsed, so docsInCloud is
        ' only set as text and never shown.
        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed

        ' The partner-login items are shown only when btnCredentials is visible, and then
        ' credsCollab must be set because its credential user name is read.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Repaints the form before the synchronous database reads below hold up the UI thread.
        Refresh()

        ' The IsBusy guard matters because RunWorkerAsync throws on a busy worker; it also makes
        ' the second start further down a no-op if this run is still going.
        If Not _savedDocumentsThread.IsBusy Then
            _savedDocumentsThread.RunWorkerAsync()
        End If

        'Continue to load the rest of the form.
        Dim ccDal As New CcMasterDAL(args(2), dbEngine)
        entCcMaster = ccDal.GetRecord(args(1).Trim)
        uxNameTextBox.Text = entCcMaster.SETLAGENT
        uxAgentStreetTextBox.Text = entCcMaster.SETLSTREET
        uxAgentCityStateZipTextBox.Text = entCcMaster.SETLCITYST
        uxContactTextBox.Text = args(3)
        uxEmailTextBox.Text = args(4)
        uxPhoneNumberTextBox.Text = entCcMaster.SETLPHONE
        uxFileNumberTextBox.Text = entCcMaster.FILENO
        uxBuyerInfoTextBox.Text = entCcMaster.BNAMES
        uxSellerInfoTextBox.Text = entCcMaster.SNAMES

        uxLenderNameTextBox.Text = entCcMaster.LENDNAME

        uxListingAgent.Text = String.Empty
        uxSellingAgent.Text = String.Empty

        If entCcMaster.RLT1CONTCT <> String.Empty Then
            If uxListingAgent.Text <> String.Empty Then
                uxListingAgent.Text &= vbNewLine
            End If
            uxListingAgent.Text &= entCcMaster.RLT1CONTCT
        End If

        If entCcMaster.RLT1PHONE1 <> String.Empty Then
            If uxListingAgent.Text <> String.Empty Then
                uxListingAgent.Text &= vbNewLine
            End If
            uxListingAgent.Text &= entCcMaster.RLT1PHONE1
        End If

        If entCcMaster.RLT1AGTEML <> String.Empty Then
            If uxListingAgent.Text <> String.Empty Then
                uxListingAgent.Text &= vbNewLine
            End If
            uxListingAgent.Text &= entCcMaster.RLT1AGTEML
        End If

        If entCcMaster.RLT2CONTCT <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then
                uxSellingAgent.Text &= vbNewLine
            End If
            uxSellingAgent.Text &= entCcMaster.RLT2CONTCT
        End If

        If entCcMaster.RLT2PHONE1 <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then
                uxSellingAgent.Text &= vbNewLine
            End If
            uxSellingAgent.Text &= entCcMaster.RLT2PHONE1
        End If

        If entCcMaster.RLT2AGTEML <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then
                uxSellingAgent.Text &= vbNewLine
            End If
            uxSellingAgent.Text &= entCcMaster.RLT2AGTEML
        End If

        Dim uwPath As String = String.Empty
        ' The last six characters of args(2) are cut off and the underwriters folder appended,
        ' e.g. "c:\data\files" becomes "C:\DATA\UNDERWRITERS\"; a path shorter than six characters
        ' makes Substring throw.
        uwPath = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"
        Dim uwDal As New UwCodesDAL(uwPath, dbEngine)
        uxUnderwriterNameTextBox.Text = uwDal.GetUwName(entCcMaster.UWCODE)

        'Load Buyer/Seller box 
        If Not _bsThread.IsBusy Then
            ' Shared lists and email strings are reset only when the worker is idle, so they are
            ' never cleared while it is still adding to them.
            buyers.Clear()
            sellers.Clear()
            bEmail = String.Empty
            sEmail = String.Empty
            _bsThread.RunWorkerAsync()
        End If

        LoadProperty()

        If Not _savedDocumentsThread.IsBusy Then _savedDocumentsThread.RunWorkerAsync()

        If Not _ordersThread.IsBusy Then _ordersThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The API call runs synchronously on the UI thread, so the form blocks until the partner
    ''' service answers.
    ''' </summary>
    Private Sub uxSubmitLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxSubmitLienSearchButton.Click
        Dim req As NextDealRequest
        req = New NextDealRequest

        req.buyerInfo = New List(Of BuyerDetails)
        req.sellerInfo = New List(Of SellerDetails)

        req.ClientID = clientId
        req.CCMasterID = ccMasterId
        req.emailAddress = creds.userName
        req.partner = partner
        req.specificFeatureOnly = ckPredocsOnly.Checked
        req.updateOrSubmit = "Submit"
        req.orderID = orderID
        ' orderID is filled by the last successful orders load, so a file with an existing order
        ' is sent as "Update" with that order's ID.
        If orderID <> String.Empty Then req.updateOrSubmit = "Update"

        req.buyerInfo = New List(Of BuyerDetails)
        req.sellerInfo = New List(Of SellerDetails)

        For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxBuyersListBox.Items
            If itm.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                ' Tag holds BSORDER, used as a 1-based position in the buyers list, e.g. Tag 2
                ' picks buyers(1); this requires BSORDER values to follow the list order.
                Dim selbuyer As ccLink.BSINFO = buyers(CInt(itm.Tag) - 1)

                Dim b As New BuyerDetails
                b.buyerFirstName = selbuyer.BSFIRST
                b.buyerLastName = selbuyer.BSLASTNAME
                b.buyerOrder = selbuyer.BSORDER.Value
                b.emailAddress = selbuyer.BSEMAIL1

                req.buyerInfo.Add(b)
            End If
        Next

        For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxSellersListBox.Items
            If itm.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                Dim selseller As ccLink.BSINFO = sellers(CInt(itm.Tag) - 1)

                Dim s As New SellerDetails
                s.sellerFirstName = selseller.BSFIRST
                s.sellerLastName = selseller.BSLASTNAME
                s.sellerOrder = selseller.BSORDER.Value
                s.emailAddress = selseller.BSEMAIL1

                req.sellerInfo.Add(s)
            End If
        Next

        ' The response is deserialized without a null check, so an empty API answer would leave
        ' resp as Nothing and the next line would throw.
        Dim resp As NextDealResponse = JsonConvert.DeserializeObject(Of NextDealResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/NextDeal/DigitalDocs/SendDigitalDocs", JsonConvert.SerializeObject(req)))

        If resp.hasErrors Then
            MsgBox(resp.errorDescription, vbCritical, Text)
        Else
            MsgBox("Order placed successfully!", vbInformation, Text)
            ' Reloads the orders so orderID, the grid and the link button reflect the order just
            ' placed.
            If Not _ordersThread.IsBusy Then _ordersThread.RunWorkerAsync()
            If Not String.IsNullOrEmpty(resp.nextDealURL) Then
                Dim psi As New ProcessStartInfo(resp.nextDealURL)
                psi.UseShellExecute = True
                psi.Verb = "open"
                ' The shell "open" verb starts the default browser; if that throws, Internet
                ' Explorer is started with the URL instead.
                Try
                    Process.Start(psi)
                Catch
                    'try a more aggressive aproach.
                    Process.Start("iExplore.exe", resp.nextDealURL)
                End Try
            End If
        End If
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' After the partner credentials change, the whole form is reloaded through LoadForm; its
        ' IsBusy guards keep the workers from being started twice.
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "NextDeal")
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        LoadForm()
    End Sub

    Private Sub btnNextDealURI_Click(sender As Object, e As EventArgs) Handles btnNextDealURI.Click
        ' Tag is set together with making the button visible in the orders completion handler, so
        ' it is filled before the button can be clicked.
        If Not String.IsNullOrEmpty(btnNextDealURI.Tag.ToString) Then
            Dim psi As New ProcessStartInfo(btnNextDealURI.Tag.ToString)
            psi.UseShellExecute = True
            psi.Verb = "open"
            Try
                Process.Start(psi)
            Catch ex As Exception
                'try a more aggressive aproach.
                Process.Start("iExplore.exe", btnNextDealURI.Tag.ToString)
            End Try
        End If
    End Sub

    Private Sub frmNExtDeal_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing is cancelled while the buyer/seller, orders or property worker is still running,
        ' so their completion handlers never write to a closed form.
        If _bsThread.IsBusy OrElse _ordersThread.IsBusy OrElse _propertyThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

#End Region

#Region " Grid Methods "
    Private Sub uxNextDealOrders_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxNextDealOrders.CellFormatting
        ' Only the "Refresh" column is changed: its button caption shows the number of stored
        ' responses for the row's order, e.g. two responses give "Refresh (2)".
        If e.CellElement.ColumnInfo.Name = "Refresh" Then
            Dim BaseOrder As NextDeal = e.Row.DataBoundItem
            Dim dgvc As GridViewCommandColumn = TryCast(e.CellElement.ColumnInfo, GridViewCommandColumn)

            Dim responses As Integer = 0
            responses = (From i In refreshResponses
                        Where i.OrderId = BaseOrder.orderID).Count()

            dgvc.UseDefaultText = True
            Dim cmdCell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If cmdCell IsNot Nothing Then cmdCell.CommandButton.Text = "Refresh (" & responses & ")"

            ' Forces the table to redraw so the new button caption shows at once.
            uxNextDealOrders.TableElement.Update(GridUINotifyAction.StateChanged)
        End If
    End Sub
    ''' <summary>
    ''' Runs for a click in any command column, because the column is not checked, and reads the
    ''' responses fresh from the database rather than from refreshResponses.
    ''' </summary>
    Private Sub uxNextDealOrders_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxNextDealOrders.CommandCellClick
        Dim alltitlepartner() As ccLink.tblTitlePartnerResponse = Nothing
        Using db As New ccLink.TelteNexClient
            alltitlepartner = db.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
        End Using

        Dim BaseOrder As NextDeal = e.Row.DataBoundItem
        Dim tb As IEnumerable(Of ccLink.tblTitlePartnerResponse) = (From i In alltitlepartner
                                                                   Where i.Partner = "NextDeal" AndAlso
                                                                           i.OrderId = BaseOrder.orderID
                                                                   )
        ' Newest first, so index 0 below is the latest response for this order.
        alltitlepartner = (From i In tb Order By i.CreatedDateTime Descending).ToArray

        If alltitlepartner IsNot Nothing Then
            If alltitlepartner.Count > 0 Then
                'we have responses.  load the NextDealDiff form.

                Dim xd As New System.Xml.XmlDocument
                ' LoadXml parses the stored XML, so malformed text throws here; an empty value
                ' leaves the document empty and InnerXml becomes an empty string.
                If alltitlepartner(0).TitleAgentXML <> String.Empty Then xd.LoadXml(alltitlepartner(0).TitleAgentXML)

                Using df As New NextDealDiff
                    df.args = args
                    df.DbEngine = dbEngine
                    df.Response = xd.InnerXml
                    df.OrderId = alltitlepartner(0).OrderId
                    df.PartnerName = partner
                    df.responseId = alltitlepartner(0).id
                    df.CcMasterId = ccMasterId
                    df.ClientId = clientId
                    df.Creds = creds

                    Dim refreshScreen As Boolean = df.refreshscreen

                    df.ShowDialog()
                End Using

                ' After the dialog closes, the orders are loaded again so the grid and its
                ' response counts are refreshed.
                If Not _ordersThread.IsBusy Then
                    _ordersThread.RunWorkerAsync()
                End If


            End If

        End If
        'open the data in the NextDealDiff form if exists.  it will handle the refresh.
    End Sub

#End Region
End Class
