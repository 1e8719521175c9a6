' Runs the main form's partner actions for the current file. Each one reads the file number from
' Args, calls the web API through WebRequest (JSON bodies or query strings, deserialized with
' JavaScriptSerializer), then hides this form by setting Opacity to 0 and shows a partner dialog
' modally. The dialogs are handed shared state: Args, Creds, _credsCollab, DbEngine, ClientId,
' CcMasterId and _docsInCloud. _credsCollab is filled by the credential helpers before any dialog
' that needs it. A BackgroundWorker computes _docsInCloud, and a close requested while it runs is
' held in _closePending and completed when the worker finishes.
Imports System.ComponentModel
Imports System.IO
Imports File = System.IO.File
Imports System.Net
Imports System.Web
Imports System.Xml
Imports welteTix.ccLink
Imports welteTix.Integration
Imports welteTix.Models.Credentials
Imports welteTix.Models.TitleSearch
Imports Telerik.WinControls.UI

Partial Public Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Opens a remittance list for the partner named in the clicked toolbar button's tooltip, then
    ''' closes the main form whatever the outcome of the dialog.
    ''' </summary>
    Private Sub btnRemittance_Click(sender As Object, e As EventArgs)
        Try
            ' CType throws if the sender is not a CommandBarButton; the Catch below reports that
            ' as a message. The Nothing check covers a null sender.
            Dim button As CommandBarButton = CType(sender, CommandBarButton)

            If button Is Nothing Then
                Return
            End If

            Dim partner As String = button.ToolTipText
            Dim logo As Object = button.Tag

            ' The two recognised tooltip values open the same list form and differ only in the
            ' partner string passed to it. Any other value just closes the form.
            Select Case partner
                Case "JALROVIO"
                    Using remittanceList As New JALROVIORemittanceList
                        remittanceList.args = Args
                        remittanceList.partner = "JALROVIO"
                        remittanceList.StartPosition = FormStartPosition.CenterParent
                        ' Hides the main form while the modal list is open. Close follows once
                        ' ShowDialog returns, so the user never sees this form again on the
                        ' success path.
                        Me.Opacity = 0
                        remittanceList.ShowDialog()
                    End Using
                    Me.Close()

                Case "WestcorTitleSearch"
                    Using remittanceList As New JALROVIORemittanceList
                        remittanceList.args = Args
                        remittanceList.partner = "WestCor"
                        remittanceList.StartPosition = FormStartPosition.CenterParent
                        Me.Opacity = 0
                        remittanceList.ShowDialog()
                    End Using
                    Me.Close()

                Case Else
                    Me.Close()

            End Select

        Catch ex As Exception
            ' Restores visibility, since the exception may have been thrown after Opacity was set
            ' to 0 and the form would otherwise stay invisible.
            Me.Opacity = 1
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the lien-search dialog for the partner in the clicked button's tooltip. Collaboration
    ''' credentials must authenticate first, and the main form closes afterwards.
    ''' </summary>
    Private Sub btnHOAID_Click(sender As Object, e As EventArgs)
        Try
            Dim button As CommandBarButton = CType(sender, CommandBarButton)

            If button Is Nothing Then
                Return
            End If

            Dim partner As String = button.ToolTipText
            Dim logo As Image = TryCast(button.Tag, Image)

            ' Both tooltip values refer to the same partner. The first is renamed to the second so
            ' that authentication and the Select below see a single name.
            If (partner = "ProLienSearch") OrElse (partner = "PropLogix") Then

                If (partner = "ProLienSearch") Then
                    partner = "PropLogix"
                End If

                ' Stores the result in _credsCollab, which the dialog and the other handlers
                ' reuse. A Nothing result or any result other than Connected stops here silently,
                ' leaving the main form open.
                _credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(ClientId, Creds, partner)

                If _credsCollab Is Nothing Then
                    Exit Sub
                End If

                If (_credsCollab.Result <> AgentConnectionsResult.Connected) Then
                    Exit Sub
                End If

            End If

            ' Only the renamed partner opens a dialog. Every other tooltip value closes the form
            ' without authenticating.
            Select Case partner

                Case "PropLogix"

                    Using lienSearch As New PropLogixLienSearch
                        lienSearch.args = Args
                        lienSearch.logo = logo
                        lienSearch.partner = partner
                        lienSearch.creds = Creds
                        lienSearch.credsCollab = _credsCollab
                        lienSearch.dbEngine = DbEngine
                        lienSearch.ccMasterId = CcMasterId
                        lienSearch.clientId = ClientId
                        lienSearch.docsInCloud = _docsInCloud

                        'assume lien search
                        lienSearch.PropLogixSelection = 1

                        ' Hides the main form while the modal search dialog runs.
                        Me.Opacity = 0
                        lienSearch.ShowDialog()
                    End Using

                    Me.Close()

                    Exit Sub

                Case Else
                    Me.Close()
            End Select

        Catch ex As Exception
            Me.Opacity = 1
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks with the API whether the current file number is unused for this client. If it is, and
    ''' the server-side data validation passes, the new-order dialog opens; otherwise the server's
    ''' status for the existing file is fetched and the order dialog is shown. It returns False only
    ''' when the credentials are rejected and the user declines to change them, or when a retry
    ''' after changing them returns False. Every other path, including a caught exception, returns
    ''' True.
    ''' </summary>
    Private Function HandleRequire() As Boolean
        Dim retVal As Boolean = True

        Try
            ' The file number is trimmed and escaped, while the numeric ids are appended as plain
            ' text. The collaboration user name and password travel in the JSON body rather than
            ' in the URL.
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/ValidateFileNumberUniqueness?fileNumber=" + Uri.EscapeDataString(Args(1).Trim)) + "&ccmasterid=" + CcMasterId.ToString + "&clientID=" + ClientId.ToString)
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' Dereferences _credsCollab, so a collaboration credential must already be loaded
            ' before this is called.
            APIFunctions.WriteJsonBody(request, New With {.reQuireUserId = _credsCollab.Credential.CollabUserName, .reQuirePassword = _credsCollab.Credential.CollabPassword})

            Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue
            Dim uniquenessResponse As ValidateFileNumberUniquenessResponse = Nothing

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()
                uniquenessResponse = json.Deserialize(Of ValidateFileNumberUniquenessResponse)(responseFromServer)
            End Using

            ' The server uses -1 in ExistingRecordDisbursementID to signal that the credentials
            ' were not recognised, as the prompt's text states.
            If uniquenessResponse.ExistingRecordDisbursementID = -1 Then
                'prompt user for new credentials
                Dim answer As DialogResult = MessageBox.Show("The User ID and/or Password that were entered were not identified with a valid user account. Do you want to change them?", "Invalid Credentials", MessageBoxButtons.YesNo)

                If answer = System.Windows.Forms.DialogResult.Yes Then
                    ' After the credentials are replaced, the whole check is rerun recursively.
                    ' The user can keep retrying for as long as they answer Yes, and the nested
                    ' call's result is passed straight back.
                    _credsCollab = HelperFunctions.ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, "reQuire")

                    If HandleRequire() Then
                        Return True
                    Else
                        Return False
                    End If
                End If

                Return False
            End If

            If uniquenessResponse.IsFileNumberUnique = True Then

                ' The dialog opens only if the server reports no missing data. Otherwise the
                ' validation method has already shown the list of problems and nothing further
                ' happens.
                If ValidateRequireData() Then

                    Using requireDialog As New RequireForm
                        requireDialog.args = Args
                        requireDialog.logo = My.Resources.require_logo_250
                        requireDialog.partner = "reQuire"
                        requireDialog.creds = Creds
                        requireDialog.credsCollab = _credsCollab
                        requireDialog.dbEngine = DbEngine
                        requireDialog.ccMasterId = CcMasterId
                        requireDialog.clientId = ClientId
                        requireDialog.docsInCloud = _docsInCloud
                        ' Hides the main form while the new-order dialog is open.
                        requireDialog.selectedSection = SelectedSection
                        Me.Opacity = 0
                        requireDialog.ShowDialog()
                    End Using
                End If
            Else

                'Ask reQuire what happened to this file
                request = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/GetFileStatus?fileNumber=" + Uri.EscapeDataString(Args(1).Trim)) + "&ccmasterid=" & CcMasterId & "&clientID=" & ClientId)
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                APIFunctions.WriteJsonBody(request, New With {.reQuireUserId = _credsCollab.Credential.CollabUserName, .reQuirePassword = _credsCollab.Credential.CollabPassword})

                Dim fileStatusResponse As GetFileStatusResponse = Nothing

                Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                    Dim responseFromServer = reader.ReadToEnd()
                    fileStatusResponse = json.Deserialize(Of GetFileStatusResponse)(responseFromServer)
                End Using

                Using orderDialog As New RequireOrderForm
                    ' The order dialog receives the raw deserialized status response and builds
                    ' its display from that.
                    orderDialog.orderInfo = fileStatusResponse
                    orderDialog.args = Args
                    orderDialog.credsCollab = _credsCollab
                    orderDialog.creds = Creds
                    orderDialog.ccMasterId = CcMasterId
                    orderDialog.clientId = ClientId
                    orderDialog.dbEngine = DbEngine
                    orderDialog.selectedSection = SelectedSection
                    orderDialog.DocsInCloud = _docsInCloud
                    Me.Opacity = 0
                    orderDialog.ShowDialog()
                End Using

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Places a survey order in the user's default browser. It builds the order URL from the file's
    ''' master, property and buyer records, records the order through the link client, and adds a
    ''' required-item row that carries the generated order id. Missing credentials stop it before
    ''' any database or network work, and any exception ends up as a message box.
    ''' </summary>
    Private Sub SendExactaOrder()
        Dim userName As String = String.Empty
        Dim password As String = String.Empty
        Dim url As String = String.Empty
        Dim parms As String = String.Empty

        Dim b As BSINFO

        Dim buyerPhone As String = String.Empty

        Try
            ' The settings file sits in the ccImportExport subfolder of the settings folder.
            ' GetSettingsFolder must therefore return a path that ends in a separator for the
            ' concatenation to work.
            Dim settingsFile As String = String.Format("{0}ccImportExport\SurveyStars.xml", dalreZa.Helper.GetSettingsFolder())

            If (File.Exists(settingsFile)) Then
                Using reader As XmlReader = XmlReader.Create(settingsFile)

                ' ReadToFollowing only moves forward, so the UserName element has to come before
                ' Password in the XML or the password is not found.
                reader.ReadToFollowing("UserName")
                userName = reader.ReadString()
                reader.ReadToFollowing("Password")
                ' The stored password is Base64 text, decoded to a string with the system default
                ' encoding.
                password = System.Text.Encoding.Default.GetString(Convert.FromBase64String(reader.ReadString()))

                reader.Close()
                End Using
            End If

            ' Both values stay empty when the settings file does not exist, so a missing file also
            ' ends here.
            If userName = String.Empty OrElse _
                    password = String.Empty Then
                MessageBox.Show("UserName/Password missing...", "Credentials Missing")

                Exit Sub
            End If
            Dim masterRecord As CCMASTER
            Dim cmDal As New CcMasterDAL(Args(2), DbEngine)
            ' Args(1) holds the file number, trimmed before every lookup. Args(2) and DbEngine are
            ' what each DAL in this file is constructed with.
            masterRecord = cmDal.GetRecord(Args(1).Trim)

            Dim pDal As New PropertyDAL(Args(2), DbEngine)
            ' Sequence 1 selects the file's first property record.
            Dim property1 As [PROPERTY] = pDal.GetRecord(Args(1).Trim, 1)


            Dim bDal As New BsInfoDAL(Args(2), DbEngine)
            Dim buyers As List(Of BSINFO) = bDal.GetRecord(Args(1).Trim, "B")

            url = "http://www.surveystars.com/API/telteNex/placeOrder.php?"

            ' Every value is URL-encoded before it is appended. The credentials themselves go into
            ' the query string.
            parms = "starsUserName=" & HttpUtility.UrlEncode(userName) & "&starsPassword=" & HttpUtility.UrlEncode(password) & "&orderType=survey"
            parms += "&orderNumber=" & HttpUtility.UrlEncode(masterRecord.FILENO)
            parms += "&propertyAddress=" & HttpUtility.UrlEncode(property1.PROPSTREET)
            parms += "&propertyCity=" & HttpUtility.UrlEncode(property1.PROPCITY)
            parms += "&propertyState=" & HttpUtility.UrlEncode(property1.PROPSTATE)
            parms += "&propertyZip=" & HttpUtility.UrlEncode(property1.PROPZIP)
            parms += "&propertyCounty=" & HttpUtility.UrlEncode(UCase(property1.PROPCOUNTY))
            parms += "&taxID=" & HttpUtility.UrlEncode(property1.PARCELID)
            parms += "&legalDescription=" & HttpUtility.UrlEncode(property1.SHORTLEGAL)
            parms += "&Buyer=" & HttpUtility.UrlEncode(masterRecord.BNAMES)

            ' Lender and seller names are optional parameters and are left out entirely when
            ' empty.
            If masterRecord.LENDNAME <> String.Empty Then
                parms += "&lenderName=" & HttpUtility.UrlEncode(masterRecord.LENDNAME)
            End If

            If masterRecord.SNAMES <> String.Empty Then
                parms += "&propertySellerName=" & HttpUtility.UrlEncode(masterRecord.SNAMES)
            End If

            ' Only buyers whose BSORDER is 1 are considered, and for each one the first non-empty
            ' phone among BSPHONE1, BSPHONE2 and BSPHONE3 wins. For example, a primary buyer with
            ' an empty BSPHONE1 and "555-0100" in BSPHONE2 yields "555-0100". If that buyer has no
            ' phone at all, the loop moves on to the next buyer.
            For Each b In buyers
                If b.BSORDER = 1 Then
                    If b.BSPHONE1 <> String.Empty Then
                        buyerPhone = b.BSPHONE1

                        Exit For
                    End If

                    If b.BSPHONE2 <> String.Empty Then
                        buyerPhone = b.BSPHONE2

                        Exit For
                    End If

                    If b.BSPHONE3 <> String.Empty Then
                        buyerPhone = b.BSPHONE3

                        Exit For
                    End If
                End If
            Next
            If buyerPhone <> String.Empty Then
                parms += "&buyerPhone=" & HttpUtility.UrlEncode(buyerPhone)
            End If
            If masterRecord.SETLAGENT <> String.Empty Then
                parms += "&titleCompanyName=" & HttpUtility.UrlEncode(masterRecord.SETLAGENT)
            End If
            If masterRecord.REALTYAGT1 <> String.Empty Then
                parms += "&listingAgentName=" & HttpUtility.UrlEncode(masterRecord.REALTYAGT1)
            End If
            ' The second comparison skips an unfilled phone input mask, which would otherwise be
            ' sent as if it were a number.
            If masterRecord.RLT1PHONE1 <> String.Empty AndAlso _
                    masterRecord.RLT1PHONE1 <> "(___) ___-____" Then
                parms += "&listingAgentPhone=" & HttpUtility.UrlEncode(masterRecord.RLT1PHONE1)
            End If

            ' Opens the complete order URL with the shell's default handler. No response is read,
            ' so the order's outcome is not known here.
            Process.Start(url + parms)

            Dim r As New Random
            ' The id is the literal prefix, then the file number, then a non-negative random
            ' Int32. For example, file "A100" with a draw of 42 gives "SST A10042".
            Dim orderId As String = "SST " & masterRecord.FILENO & r.Next.ToString

            Using linkClient As New ccLink.TelteNexClient
                ' Records the order as "In Process" under the same id and URL that were sent, so
                ' that the saved record matches the required item added below.
                linkClient.SaveSurveyOrderForACCMasterID(masterRecord.FILENO, ClientId, CcMasterId, orderId, "In Process", Creds.userName, "SurveyStars", String.Empty, String.Empty, String.Empty, String.Empty, url + parms, False)
            End Using

            'update crititems
            Dim CritDal As New CritItemsDAL(Args(2), DbEngine)
            Dim cityItem As ccLink.CRITITEM

            ' Initialize_Field_Values supplies a defaulted item, and only the fields set below are
            ' changed.
            cityItem = CritDal.Initialize_Field_Values()

            cityItem.TYPE = "Survey - Survey Stars"
            cityItem.NAMEADDRX = "SurveyStars"
            cityItem.ORDERDATE = Format(Now, "MM/dd/yyyy")

            If Not IsNothing(masterRecord) Then
                ' The critical date is the order-back date if one exists. Failing that it is three
                ' days before closing, and with no close date it is three days from now.
                If masterRecord.ORDBACKDAT IsNot Nothing Then
                    'ordback date exists
                    cityItem.CRITDATE = masterRecord.ORDBACKDAT.Value.ToString("MM/dd/yyyy")
                Else
                    'ordback date does not exist
                    If masterRecord.CLOSEDATE IsNot Nothing Then
                        'closedate exists
                        cityItem.CRITDATE = masterRecord.CLOSEDATE.GetValueOrDefault().AddDays(-3)
                    Else
                        'closedate does not exist
                        cityItem.CRITDATE = Now().AddDays(3)
                    End If
                End If
            End If

            cityItem.NOTES = String.Empty
            ' Exacta has to have an OrderID
            cityItem.OrderID = orderId

            ' AddRecord returns an integer code. Any non-zero value is treated as an error and
            ' shown to the user, and zero means success.
            Dim addError As Integer = CritDal.AddRecord(cityItem, Args(1).Trim)

            If addError Then
                MessageBox.Show("Error: " & addError.ToString & " adding record to required items.")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks the API for the current file's title-search documents from one partner. It returns True
    ''' as soon as any item's OrderID equals its ParentOrderID, that is, an order that is its own
    ''' parent. An empty list or any exception gives False, and the exception is also shown.
    ''' </summary>
    Private Function DoesJalrovioHaveParentOrder() As Boolean

        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim tempRequest As TitleSearchGetDocumentsRequest = New TitleSearchGetDocumentsRequest
            ' Args(0) is sent as the client number and Args(1), trimmed, as the file number. The
            ' user name doubles as the email id.
            tempRequest.ClientNo = Args(0)
            tempRequest.FileNo = Args(1).Trim
            tempRequest.TitleSearchPartner = "JALROVIO"
            tempRequest.EmailID = Creds.userName
            Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue
            Dim serializedRequestObject As String = json.Serialize(tempRequest)

            Dim byteData As Byte() = System.Text.Encoding.UTF8.GetBytes(serializedRequestObject)
            ' ContentLength has to be set before GetRequestStream, and it is measured in UTF-8
            ' bytes rather than characters.
            request.ContentLength = byteData.Length

            Dim titleSearchList As List(Of tblTitleSearch) = Nothing

            Using newStream As Stream = request.GetRequestStream()
                newStream.Write(byteData, 0, byteData.Length)
            End Using

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()
                titleSearchList = json.Deserialize(Of List(Of tblTitleSearch))(responseFromServer)
            End Using

            ' Nothing is added to this list, and the result depends only on the loop below.
            Dim jalrovioTitleSearches As List(Of tblTitleSearch) = New List(Of tblTitleSearch)

            For Each searchItem As tblTitleSearch In titleSearchList
                If searchItem.OrderID = searchItem.ParentOrderID Then
                    Return True
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return False

    End Function
    ''' <summary>
    ''' Set when a close is refused because the docs-in-cloud worker is still busy. It tells
    ''' RunWorkerCompleted to finish that close.
    ''' </summary>
    Private _closePending As Boolean = False

    ''' <summary>
    ''' Cancels any close while the background worker runs, because its completion handler still
    ''' updates controls on this form. The close is remembered and carried out once the worker
    ''' finishes.
    ''' </summary>
    Private Sub MainForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If _docsInCloudThread.IsBusy Then
            e.Cancel = True
            _closePending = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and only assigns _docsInCloud. Control updates are left to
    ''' RunWorkerCompleted, which runs back on the form's thread.
    ''' </summary>
    Private Sub _docsInCloudThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _docsInCloudThread.DoWork

        _docsInCloud = APIFunctions.AreDocsInCloudForAClient(Args(0))

    End Sub

    ''' <summary>
    ''' Collapses the docs-in-cloud separator, label and value, and stores the result as text. It
    ''' then completes any close that was deferred while the worker was busy.
    ''' </summary>
    Private Sub _docsInCloudThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _docsInCloudThread.RunWorkerCompleted

        Me.CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxDocsInCloud.Text = _docsInCloud.ToString

        If _closePending Then
            ' The flag is cleared before Close so that the Closing handler, now seeing the worker
            ' idle, lets the close go through.
            _closePending = False
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Posts the client, master id and file number to the server-side data validation. It returns
    ''' True when the server sends back a null or empty list of messages. Otherwise it joins the
    ''' messages one per line, shows them, and returns False. An exception also gives False.
    ''' </summary>
    Private Function ValidateRequireData() As Boolean

        Dim retVal As Boolean = False

        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/ValidateDataBeforeSavingNewFile"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim tempRequest As PaymentTrackingReQuireRequest = New PaymentTrackingReQuireRequest()
            tempRequest.clientID = ClientId
            ' CInt throws an OverflowException if CcMasterId is outside the Int32 range, and the
            ' Catch then returns False.
            tempRequest.ccmasterid = CInt(CcMasterId)
            tempRequest.fileNumber = Args(1).Trim
            tempRequest.courtGuid = String.Empty

            Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue
            Dim serializedRequestObject As String = json.Serialize(tempRequest)

            Dim byteData As Byte() = System.Text.Encoding.UTF8.GetBytes(serializedRequestObject)
            request.ContentLength = byteData.Length

            Using newStream As Stream = request.GetRequestStream()
                newStream.Write(byteData, 0, byteData.Length)
            End Using

            Dim messages As List(Of String) = Nothing

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()

                messages = json.Deserialize(Of List(Of String))(responseFromServer)

            End Using

            If messages Is Nothing Then
                retVal = True
            ElseIf messages.Count = 0 Then
                retVal = True
            Else
                ' show the user which data is missing
                Dim msg As String = String.Empty

                For Each message As String In messages
                    msg = msg & message & vbNewLine
                Next

                MessageBox.Show("Valid data missing to place order." & vbNewLine & vbNewLine &
                                msg,
                                "Invalid Data",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)

            End If



        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return retVal

    End Function

    ''' <summary>
    ''' Runs three GET checks in order, each of which must pass before the next starts: the user's
    ''' login for the given client id, coverage of the file's property county, and lookup of that
    ''' county's FIPS code. It then opens the e-recording dialog. Any failed check shows a message
    ''' and returns False. True is returned after the dialog closes, and an exception shows a
    ''' message and returns False.
    ''' </summary>
    Private Function VerifyCSCLoginCredentials(cscClientId As Integer) As Boolean

        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/ERecording/CSC/VerifyCSCLoginCredentials?emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&clientID=" + cscClientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue

            Dim credentialsResponse As CSCValidateCredentialsResponse = Nothing

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()
                credentialsResponse = json.Deserialize(Of CSCValidateCredentialsResponse)(responseFromServer)
            End Using

            ' A missing response body counts the same as invalid credentials.
            If credentialsResponse Is Nothing OrElse credentialsResponse.CredentialsValid = False Then
                MessageBox.Show("CSC Credentials are Invalid.", "Invalid Credentials", MessageBoxButtons.OK)
                Return False
            End If

            'TEST IF THE COUNTY Is IN THE CREDENTIALS LIST

            Dim pDal As New PropertyDAL(Args(2), DbEngine)
            ' The county check needs the first property record's state and county, so a file with
            ' no property stops here.
            Dim property1 As [PROPERTY] = pDal.GetRecord(Args(1).Trim, 1)

            If property1 Is Nothing Then
                MessageBox.Show("No property record was found.")
                Return False
            End If
            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/ERecording/CSC/VerifyIfCSCWorksInThisStateAndCounty?state=" + Uri.EscapeDataString(property1.PROPSTATE) + "&countyName=" + Uri.EscapeDataString(property1.PROPCOUNTY) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&clientID=" + cscClientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            json = New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue

            Dim countyResponse As CSCCountyResponse = Nothing

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()
                countyResponse = json.Deserialize(Of CSCCountyResponse)(responseFromServer)
            End Using

            If countyResponse Is Nothing OrElse countyResponse.cscWorksInThisCounty = False Then
                MessageBox.Show("Invalid County Found.")
                Return False
            End If

            'GET FIPS CODE

            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/ERecording/CSC/GetFIPSCodeForStateAndCounty?state=" + property1.PROPSTATE + "&countyName=" + property1.PROPCOUNTY + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&clientID=" + cscClientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            json = New System.Web.Script.Serialization.JavaScriptSerializer
            json.MaxJsonLength = Int32.MaxValue
            Dim fipsResponse As CSCFipsResponse = Nothing

            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseFromServer = reader.ReadToEnd()
                fipsResponse = json.Deserialize(Of CSCFipsResponse)(responseFromServer)
            End Using

            ' An empty FipsCode means the county could not be resolved, and the dialog needs the
            ' code to continue.
            If fipsResponse Is Nothing OrElse fipsResponse.FipsCode = String.Empty Then
                MessageBox.Show("Fips Code not found.")
                Return False
            End If

            Using recordingDialog As New eRecordingForm
                recordingDialog.args = Args
                recordingDialog.logo = My.Resources.csc_logo_250
                recordingDialog.partner = "CSC"
                recordingDialog.FipsCode = fipsResponse.FipsCode
                ' The dialog receives the client id passed to this method rather than the form's
                ' own ClientId.
                recordingDialog.clientId = cscClientId
                recordingDialog.ccMasterId = CcMasterId
                recordingDialog.docsInCloud = _docsInCloud
                recordingDialog.creds = Creds
                recordingDialog.credsCollab = _credsCollab
                recordingDialog.state = property1.PROPSTATE
                recordingDialog.countyName = property1.PROPCOUNTY
                recordingDialog.dbEngine = DbEngine
                Me.Opacity = 0
                recordingDialog.ShowDialog()
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Authenticates with the title-search partner through the API and opens its search dialog with
    ''' the returned token and user credentials. The property record must have a type before any
    ''' request is made. There is no Try block, so network or parsing exceptions reach the caller.
    ''' </summary>
    Private Sub StartWFGTitleSearch(Optional ByVal resetCounter As Boolean = True)

        Dim request As WebRequest = Nothing

        Dim pDAL As PropertyDAL = New PropertyDAL(Args(2), DbEngine)
        Dim pRecord As [PROPERTY] = pDAL.GetRecord(Args(1).Trim(), 1)

        ' Checks the property type first so that the user can correct the property screen before
        ' any authentication is attempted.
        If pRecord Is Nothing OrElse pRecord.PROPTYPE = String.Empty Then
            MessageBox.Show("You must enter a property type on the property screen to continue")
            Return
        End If

        ' wfgCount counts failed authentications for one top-level call. Only the outer call
        ' resets it, and the retry passes False so that the count survives.
        If (resetCounter) Then
            wfgCount = 0
        End If

        request = WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/AuthenticateUserWithWFG?emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&clientID=" + ClientId.ToString))
        request.Method = "GET"
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
        json.MaxJsonLength = Int32.MaxValue
        Dim authReturn As WFGAuthenticateReturn = Nothing

        Using reader = New StreamReader(request.GetResponse().GetResponseStream())
            Dim responseFromServer = reader.ReadToEnd()
            authReturn = json.Deserialize(Of WFGAuthenticateReturn)(responseFromServer)
        End Using

        ' An empty token means authentication failed. The first failure shows the server's
        ' message, lets the user change the stored credentials and retries once. A second failure
        ' ends with a generic message, so there are at most two attempts per call.
        If authReturn.AuthenticationToken = String.Empty Then
            wfgCount += 1

            If wfgCount = 1 Then
                If authReturn.ResultMessage <> String.Empty Then
                    MessageBox.Show(authReturn.ResultMessage)
                End If

                ' The edit prompt is seeded with the user id and password the server returned. The
                ' edited result then replaces _credsCollab.
                _credsCollab = New StoredCredentialResponse

                _credsCollab.Credential = New ccLink.tblCollaborationUserCredential
                _credsCollab.Credential.CollabUserName = authReturn.wfguserid
                _credsCollab.Credential.CollabPassword = authReturn.wfguserpassword
                _credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.ClientId, Me.Creds, _credsCollab, "WFGTitleSearch")

                ' The recursive retry skips the reset so that the failure counted just above is
                ' kept.
                StartWFGTitleSearch(False)
            Else
                MessageBox.Show("There is a problem with your WFG Credentials.")
                Return
            End If
        Else
            Using titleSearch As New WFGTitleSearch
                titleSearch.Args = Me.Args
                titleSearch.Logo = My.Resources.wfg_logo_250
                titleSearch.Partner = "WFGTitleSearch"
                titleSearch.Creds = Me.Creds
                titleSearch.DbEngine = Me.DbEngine
                titleSearch.ClientId = Me.ClientId
                titleSearch.CcMasterId = Me.CcMasterId
                titleSearch.DocsInCloud = _docsInCloud
                ' The dialog receives the token together with the partner user id and password
                ' taken from the same authentication response.
                titleSearch.AuthToken = authReturn.AuthenticationToken
                titleSearch.WFGUserId = authReturn.wfguserid
                titleSearch.WFGUserPassword = authReturn.wfguserpassword
                Me.Opacity = 0
                titleSearch.ShowDialog()
            End Using
        End If


    End Sub


End Class
