' Places and tracks title search orders for one file, using a SOAP service client for products and
' orders and an HTTP JSON API for documents and existing orders. The args array drives everything:
' index 0 is sent as the client number, index 1 is the file number, and index 2 is passed to every
' DAL and prefixed to archive folder paths. Load reads the property, county and master records,
' fills the product lists, sets a default need-by date from company options and lists local or
' cloud documents. Submitting builds the order XML with CreateXml, sends it, records the order
' through TelteNexClient, posts checked documents and adds a required item. A BackgroundWorker
' refetches existing orders after each action, and its results decide which command buttons the
' orders grid shows.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Xml
Imports dalreZa
Imports welteTix.ccLink
Imports welteTix.Sytato
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Primitives
Imports welteTix.Models.Simplifile


Public Class SytatoTitleSearch
    ''' <summary>
    ''' Set by the caller before the form loads. Index 1 is trimmed before most uses. Index 2 is
    ''' concatenated directly with "ARCHIVE DOCUMENTS\", so it must already end with a path
    ''' separator.
    ''' </summary>
    Public args As String()
    Public logo As Image = Nothing
    ''' <summary>
    ''' userName serves as the portal user shown on the toolbar and as the email sent in API
    ''' requests; userPassword is used only for the document id lookup after an upload.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Its CollabUserName and CollabPassword go with every SOAP call. The field is replaced
    ''' whenever the credentials dialog runs, so later calls use the new login.
    ''' </summary>
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Chooses the source of the document list in LoadDocuments: a local folder scan when False, or
    ''' the Docs.dat listing when True. It also decides whether the download command fetches from
    ''' the cloud.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Joined with clientId as "ccMasterId-clientId" to form the required item OrderID; for example
    ''' 42 and 7 give "42-7". The Refresh command uses the same key to mark that item received.
    ''' </summary>
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' The exact value "Sytato" selects the fixed captions and is the only case in which documents
    ''' are posted after an order is placed. Any other value is shown as the caption text itself.
    ''' </summary>
    Public partner As String = String.Empty

    Private _clientFeatures As List(Of String) = Nothing
    Private entProperty As [PROPERTY] = Nothing
    Private entproperties As List(Of [PROPERTY]) = Nothing
    Private entCcMaster As CCMASTER = Nothing
    ''' <summary>
    ''' Left empty when the zip lookup finds no row. LoadProducts then shows an error without
    ''' calling the service, and CreateXml writes an empty County element.
    ''' </summary>
    Private countyFip As String = String.Empty
    Private _closingDate As Date = Nothing
    ''' <summary>
    ''' Counts invalid-login replies from LoadProducts. The third one disables ordering, and the
    ''' credentials button resets the count to zero.
    ''' </summary>
    Private _passwordCount As Integer = 0

    ''' <summary>
    ''' Written on the worker thread in DoWork and read there to label each order's refresh count.
    ''' The Refresh command fetches its own fresh copy instead of using this one.
    ''' </summary>
    Private refreshResponses As tblTitlePartnerResponse() = Nothing
    ''' <summary>
    ''' canUpdate and updateID are recomputed by every DoWork run and read by the orders grid
    ''' CellFormatting to decide which row shows its BringDown button.
    ''' </summary>
    Private canUpdate As Boolean = False
    Private updateID As Integer = 0

#Region "Documents"
    ''' <summary>
    ''' Backs uxDocsGridView. An Id of "0" marks a file that exists only on disk and still has to be
    ''' uploaded before it can be attached to an order.
    ''' </summary>
    Private allDocs As New List(Of Models.Simplifile.Documents)


    ''' <summary>
    ''' A BackgroundWorker throws if RunWorkerAsync is called while it is still busy, so each
    ''' restart in this form assumes the previous run has finished.
    ''' </summary>
    Private WithEvents _titleSearchDocsThread As New System.ComponentModel.BackgroundWorker

#End Region


    ''' <summary>
    ''' Loading order matters. The property and county come first because LoadProducts and CreateXml
    ''' need them. The background fetch starts before the master record is read, and the need-by
    ''' date is set from that record before the document list loads.
    ''' </summary>
    Private Sub SytatoTitleSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo

        If partner = "Sytato" Then
            Text = "Services Gateway - Title Search (Sytato Title Search) - " & args(1).Trim()
        Else
            Text = "Services Gateway - Title Search (" & partner & ") - " & args(1).Trim()
        End If

        ' The call with a second argument of 1 returns the single primary property. The call
        ' without it returns every property on the file, which CreateXml turns into "Additional
        ' Property" comments.
        entProperty = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim(), 1)
        entproperties = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim)
        ' The first zip row for the property's state and county supplies the county FIPS code used
        ' both for the product lookup and for the order XML.
        Dim states As List(Of ZIPCODE) = New ZipCodeDAL(args(2), dbEngine).GetRecord(entProperty.PROPSTATE, entProperty.PROPCOUNTY)
        If Not states Is Nothing AndAlso states.Count > 0 Then
            countyFip = states(0).COUNTYFIP
        End If

        ' The worker runs alongside the rest of Load. It reads only fields that were set before
        ' the form was shown, so it does not depend on the steps that follow.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        _titleSearchDocsThread.RunWorkerAsync()

        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
        uxUser.Text = creds.userName
        uxUserLabel.Text = "Portal User:"
        uxDocsInCloud.Text = docsInCloud.ToString

        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed
        ' When the credentials button is hidden, the partner login items are hidden too. Otherwise
        ' they show the collaboration user name, so credsCollab must be set before Load in that
        ' case.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' This call may open the credentials dialog and call itself again after a failed login, so
        ' Load can pause here for user input.
        LoadProducts(HelperFunctions.StateNameToInitials(entProperty.PROPSTATE), countyFip)

        Dim ndays As Integer = 3
        Dim afterOrderDateDays As Integer = 5

        Dim doc As XmlDocument = New XmlDocument()
        ' The options path is args(2) upper-cased with its last six characters cut off, then
        ' "\Options.xml" appended; a 13-character data path keeps its first 7 characters. Load
        ' throws if the file is missing.
        doc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
        Dim node As XmlNode = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
        ' A missing node, an empty value or "0" keeps the default: 3 days before closing, or 5
        ' days after today. Any other text goes through CInt, which throws on text that is not a
        ' number.
        If Not node Is Nothing AndAlso node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
            ndays = CInt(node.InnerText)
        End If
        node = Nothing

        node = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
        If Not node Is Nothing AndAlso node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
            afterOrderDateDays = CInt(node.InnerText)
        End If

        ' Without a master record the form shows a message and returns before LoadDocuments, so
        ' the document grid stays empty. The background order fetch has already started by then.
        entCcMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).Trim())
        If Not entCcMaster Is Nothing Then
            If entCcMaster.CLOSEDATE.HasValue Then
                _closingDate = entCcMaster.CLOSEDATE.Value
            End If

            If entCcMaster.ORDBACKDAT.HasValue Then
                ' Only the date part is kept, dropping its time of day. The order-back
                ' date wins, then closing date minus ndays (closing on the 10th with 3 days gives
                ' the 7th), then today plus afterOrderDateDays.
                uxNeedByDatePicker.Value = entCcMaster.ORDBACKDAT.Value.Date
            ElseIf entCcMaster.CLOSEDATE.HasValue Then
                ' Unlike the order-back branch, this branch and the next keep a time of day. For
                ' example, closing at noon on the 10th with ndays 3 gives noon on the 7th.
                uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-ndays)
            Else
                uxNeedByDatePicker.Value = Now.AddDays(afterOrderDateDays)
            End If
        Else
            MessageBox.Show("File number " & args(1).Trim() & " could not be found.", "File Not Found")
            Exit Sub
        End If
        LoadDocuments()
    End Sub

    ''' <summary>
    ''' Places a new order. The XML goes to the service first. Only after the service answers
    ''' "received" and the order can be read back is it saved locally, its documents posted and a
    ''' required item added. The orders grid is reloaded in every case.
    ''' </summary>
    Private Sub uxExport_Click(sender As Object, e As EventArgs) Handles uxExport.Click
        Dim ccXmlDocument As String = String.Empty

        ' RadListView1 fills only after a product group is picked in RadDropDownList1, and
        ' CreateXml(False) reads this selection for the Products element.
        If RadListView1.SelectedItem Is Nothing Then
            MessageBox.Show("Please select a product.")
            Exit Sub
        End If

        ccXmlDocument = CreateXml(False)


        Dim response As String = String.Empty
        Dim objSytatoService As WebServicesSoapClient = New WebServicesSoapClient()
        If objSytatoService IsNot Nothing Then
            ' The reply is compared case-insensitively with "received". Any other text is shown as
            ' it stands, and nothing is recorded locally.
            response = objSytatoService.AddNewOrder(credsCollab.Credential.CollabUserName, credsCollab.Credential.CollabPassword, ccXmlDocument)
            If response.ToLower() <> "received" Then
                If partner = "Sytato" Then
                    MessageBox.Show("Return Value: " & response, "Sytato Title Search")
                Else
                    MessageBox.Show("Return Value: " & response, partner)
                End If
            Else
                ' The order is read back by file number to learn the ids the service assigned. An
                ' empty reply quietly skips the notification, the local record and the required
                ' item.
                Dim responseXml As String = objSytatoService.GetOrderByFileNumber(credsCollab.Credential.CollabUserName, credsCollab.Credential.CollabPassword, args(1).Trim())
                If responseXml <> String.Empty Then
                    ' An anonymous object serialized to JSON by Json.NET, so its property names
                    ' become the JSON keys the notification endpoint receives.
                    Dim notification = New With {.Title = "Title Search", .Message = "Title Search was submitted for file " & args(1) & " to Sytato", .ClientID = clientId, .CreatedDatetime = GlobalVariables.EastCoastLocalTime(), .ccMasterID = ccMasterId, .itemStatus = "In Process"}

                    APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Notifications/sendMessage", JsonConvert.SerializeObject(notification))

                    Dim doc As XmlDocument = New XmlDocument()
                    doc.LoadXml(responseXml)
                    ' The XPath "Order" selects the root element, whose Id attribute and OrderGuid
                    ' child must both exist; SelectSingleNode returns Nothing for a missing node,
                    ' and reading from it throws.
                    Dim stewardOrderID As String = doc.SelectSingleNode("Order").Attributes("Id").Value
                    Dim orderGuid As String = doc.SelectSingleNode("Order/OrderGuid").InnerText

                    Using ccLink As TelteNexClient = New TelteNexClient()
                        ' The order is saved with status "OrderPlaced", the need-by date in
                        ' MM/dd/yyyy form and the full order XML. Whatever the call returns is
                        ' written to the console.
                        Console.WriteLine(ccLink.SaveTitleSearchOrderForACCMasterID(ccMasterId, clientId, orderGuid, "OrderPlaced", creds.userName, partner, "Other", "", uxInstructionsTextBox.Text.Trim(), uxNeedByDatePicker.Value.ToString("MM/dd/yyyy"), stewardOrderID, "Create", 0, ccXmlDocument, "Create", ""))
                    End Using


                    If partner = "Sytato" Then
                        ' Only this partner has its checked documents posted here, tied to the new
                        ' order by its OrderGuid.
                        SubmitDocuments(orderGuid)
                    End If


                    ' The required item's OrderID uses the same "ccMasterId-clientId" key that the
                    ' Refresh command later passes to UpdateRecordReceivedDate. CRITDATE is parsed
                    ' back from the picker's displayed text.
                    Dim critItemsDal As CritItemsDAL = New CritItemsDAL(args(2), dbEngine)
                    Dim entrec As ccLink.CRITITEM = critItemsDal.Initialize_Field_Values()

                    entrec.TYPE = "Title Search - Sytato"
                    entrec.NAMEADDRX = "Sytato"
                    entrec.ORDERDATE = Now.Date
                    entrec.CRITDATE = CDate(uxNeedByDatePicker.Text)
                    entrec.NOTES = uxInstructionsTextBox.Text.Trim()
                    entrec.OrderID = ccMasterId.ToString() & "-" & clientId
                    Dim result2 As Integer = critItemsDal.AddRecord(entrec, args(1).Trim())
                    ' AddRecord returns 0 on success. Any other value is shown as an error number,
                    ' and the order placed with the service stays in place.
                    If result2 <> 0 Then
                        MessageBox.Show("Error: " & result2.ToString() & " adding record to required items.")
                    End If
                End If
            End If
        End If
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        ' Reached on failure as well as success, so the grid is always refetched. This throws if
        ' an earlier fetch is still running.
        _titleSearchDocsThread.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Sends each checked document to the order, one POST at a time. Rows whose Id is 0 are local
    ''' files and are uploaded first; a failed upload is not sent.
    ''' </summary>
    Private Sub SubmitDocuments(orderGuid As String)
        ' The flag becomes True as soon as any row's first (checkbox) cell is non-zero. It stays
        ' False only when nothing is checked, in which case no request is made.
        Dim noDocsAreChecked As Boolean = False

        For Each row As GridViewRowInfo In uxDocsGridView.Rows
            If row.Cells(0).Value <> 0 Then
                noDocsAreChecked = True
            End If
        Next

        If noDocsAreChecked = False Then
            MessageBox.Show("No documents are checked...")
            Exit Sub
        End If

        For Each row As GridViewRowInfo In uxDocsGridView.Rows
            If row.Cells(0).Value <> 0 Then
                Dim doc As Models.Simplifile.Documents = TryCast(row.DataBoundItem, Models.Simplifile.Documents)
                ' A WebRequest can be sent only once, so each checked row gets its own request
                ' with a 60-second timeout.
                Dim sytatoRequest As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Title/Sytato/UpdateOrderDocuments"))
                sytatoRequest.Method = "POST"
                sytatoRequest.Timeout = 60000
                sytatoRequest.ContentType = "application/json"
                Dim sytatoDocUpdateRequest As SytatoUpdateOrderDocumentRequest = New SytatoUpdateOrderDocumentRequest

                With sytatoDocUpdateRequest
                    .emailAddress = creds.userName
                    .ClientID = clientId
                    .ccMasterID = ccMasterId
                    .OrderGuid = orderGuid

                    ' Column 4 holds the stored document id. Column 0 is the checkbox, so these
                    ' column positions must match the grid layout.
                    If row.Cells(4).Value <> 0 Then
                        .docID = CLng(row.Cells(4).Value)
                    Else
                        .docID = UploadDocument(doc.FullName)
                    End If

                    .docType = "Customer Hidden"
                End With
                ' A docID of 0 means the upload or the id lookup failed, and the row is skipped
                ' without any message of its own.
                If sytatoDocUpdateRequest.docID = 0 Then Continue For

                Dim requestSerializer As JavaScriptSerializer = New JavaScriptSerializer()
                ' Raises the serializer's size limit, which applies both to this request and to
                ' reading the reply.
                requestSerializer.MaxJsonLength = Integer.MaxValue

                Dim postJsonString As String = requestSerializer.Serialize(sytatoDocUpdateRequest)

                Dim postBuffer As Byte() = Encoding.UTF8.GetBytes(postJsonString)

                ' ContentLength must be set before GetRequestStream and must be the UTF-8 byte
                ' count, which can be larger than the character count.
                sytatoRequest.ContentLength = postBuffer.Length()

                Try
                    Using sytatoPostStream As Stream = sytatoRequest.GetRequestStream()

                        sytatoPostStream.Write(postBuffer, 0, postBuffer.Length())
                    End Using

                    Using sytatoReader As StreamReader = New StreamReader(sytatoRequest.GetResponse().GetResponseStream())

                        Dim responseString As String = sytatoReader.ReadToEnd()

                        Dim sytatoResponseObject = requestSerializer.Deserialize(Of Response)(responseString)
                        ' The reply is read as a Response object. Each row gets its own message
                        ' box, so three checked documents produce three boxes.
                        If sytatoResponseObject.success = False Then
                            MsgBox("Response from Orders Gateway " & System.Environment.NewLine & responseString)
                            Continue For
                        End If

                        MsgBox("Search submitted successfully")
                    End Using
                Catch ex As Exception
                    ' A call that fails (an error status or no connection) is shown the same way and
                    ' the loop moves on to the next row.
                    MsgBox("Response from Orders Gateway " & System.Environment.NewLine & ex.Message)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the order XML from the master, property and buyer/seller records plus the form's
    ''' need-by date and instructions. isUpdate True leaves out the Products element, and the Update
    ''' command sends the result as is.
    ''' </summary>
    Private Function CreateXml(isUpdate As Boolean) As String
        Dim Dom As XmlDocument = New XmlDocument()

        ' The declaration node is created but never appended, so the returned InnerXml starts at
        ' the Order element.
        Dom.CreateXmlDeclaration("1.0", "UTF-8", "no")

        Dim eltOrder As XmlNode = Dom.AppendChild(Dom.CreateElement("Order"))

        ' Version
        Dim elt As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Version"))
        ' Version and Source are fixed values on every order.
        elt.InnerText = "2008.03.06"

        elt = eltOrder.AppendChild(Dom.CreateElement("Source"))
        elt.InnerText = "TelteNex"

        ' File Number
        elt = eltOrder.AppendChild(Dom.CreateElement("FileNumber"))
        elt.InnerText = entCcMaster.FILENO

        ' Need By Date
        elt = eltOrder.AppendChild(Dom.CreateElement("NeedByDate"))
        ' Dates use yyyy-MM-dd. ClosingDate, LoanAmount and SalesAmount are always written, and
        ' they stay empty when the source value has none.
        elt.InnerText = uxNeedByDatePicker.Value.ToString("yyyy-MM-dd")

        'Closing Date
        elt = eltOrder.AppendChild(Dom.CreateElement("ClosingDate"))
        If entCcMaster.CLOSEDATE IsNot Nothing Then
            elt.InnerText = entCcMaster.CLOSEDATE.Value.ToString("yyyy-MM-dd")
        End If


        'Loan Number
        elt = eltOrder.AppendChild(Dom.CreateElement("LoanNumber"))
        elt.InnerText = entCcMaster.LOANNO

        'Loan Amount
        elt = eltOrder.AppendChild(Dom.CreateElement("LoanAmount"))
        If entCcMaster.LOANAMOUNT IsNot Nothing Then
            elt.InnerText = entCcMaster.LOANAMOUNT.Value.ToString()
        End If

        'Sales Amount
        elt = eltOrder.AppendChild(Dom.CreateElement("SalesAmount"))
        If entCcMaster.SALESPRICE IsNot Nothing Then
            elt.InnerText = entCcMaster.SALESPRICE.Value.ToString()
        End If

        ' Notes
        elt = eltOrder.AppendChild(Dom.CreateElement("Notes"))
        elt.InnerText = uxInstructionsTextBox.Text.Trim()

        Dim property1 As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Property"))

        If Not entProperty Is Nothing Then
            'Property
            Dim index1 As Integer = entProperty.PROPSTREET.IndexOf(" ")

            If index1 <> -1 Then
                elt = property1.AppendChild(Dom.CreateElement("StreetNumber"))
                elt.InnerText = entProperty.PROPSTREET.Substring(0, index1)
                elt = property1.AppendChild(Dom.CreateElement("StreetName"))
                elt.InnerText = entProperty.PROPSTREET.Substring(index1)
            End If

            elt = property1.AppendChild(Dom.CreateElement("City"))
            elt.InnerText = entProperty.PROPCITY

            elt = property1.AppendChild(Dom.CreateElement("State"))
            elt.InnerText = HelperFunctions.StateNameToInitials(entProperty.PROPSTATE)

            elt = property1.AppendChild(Dom.CreateElement("Zip"))
            elt.InnerText = entProperty.PROPZIP

            elt = property1.AppendChild(Dom.CreateElement("County"))
            ' County carries the FIPS code from the zip table, not the county name.
            elt.InnerText = countyFip

            'Legal Description
            Dim legalDescription As XmlNode = property1.AppendChild(Dom.CreateElement("LegalDescription"))

            elt = legalDescription.AppendChild(Dom.CreateElement("Lot"))
            elt.InnerText = entProperty.LOTNO

            elt = legalDescription.AppendChild(Dom.CreateElement("Block"))
            elt.InnerText = entProperty.BLOCKNO

            elt = legalDescription.AppendChild(Dom.CreateElement("Section"))
            elt.InnerText = entProperty.SECTION

            elt = legalDescription.AppendChild(Dom.CreateElement("Subdivision"))
            elt.InnerText = entProperty.SUBDCONDO

            elt = legalDescription.AppendChild(Dom.CreateElement("Book"))
            elt.InnerText = entProperty.BOOKNO

            elt = legalDescription.AppendChild(Dom.CreateElement("Page"))
            elt.InnerText = entProperty.PAGENO

            elt = legalDescription.AppendChild(Dom.CreateElement("PropertyType"))
            elt.InnerText = entProperty.PROPTYPE

            elt = legalDescription.AppendChild(Dom.CreateElement("TaxParcelNumber"))
            elt.InnerText = entProperty.PARCELID
        End If

        ' Products
        If Not isUpdate Then
            ' The product Id is the list item's Value (the group item's Id) and Name is its
            ' display text.
            Dim product As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Products")).AppendChild(Dom.CreateElement("OrderProduct"))

            elt = product.AppendChild(Dom.CreateElement("Id"))
            elt.InnerText = CStr(RadListView1.SelectedItem.Value)

            elt = product.AppendChild(Dom.CreateElement("Name"))
            elt.InnerText = RadListView1.SelectedItem.Text
        End If

        ' Fields
        Dim field As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Fields")).AppendChild(Dom.CreateElement("OrderField"))

        elt = field.AppendChild(Dom.CreateElement("Name"))
        elt.InnerText = entProperty.PROPTYPE

        elt = field.AppendChild(Dom.CreateElement("Value"))
        elt.InnerText = entProperty.PROPTYPE

        ' Comments
        If entproperties IsNot Nothing And entproperties.Count > 1 Then
            Dim comment As XmlNode = Nothing

            For Each ent In entproperties
                If entProperty IsNot Nothing Then
                    If entProperty.PROPSTREET <> ent.PROPSTREET Then
                        comment = eltOrder.AppendChild(Dom.CreateElement("Comments")).AppendChild(Dom.CreateElement("Comment"))

                        elt = comment.AppendChild(Dom.CreateElement("Subject"))
                        elt.InnerText = "Additional Property"

                        elt = comment.AppendChild(Dom.CreateElement("Message"))
                        elt.InnerText = ent.PROPSTREET & " " & ent.PROPCITY & " " & ent.PROPSTATE & " " & ent.PROPZIP
                    End If
                End If
            Next
        Else
            Dim comment As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Comments")).AppendChild(Dom.CreateElement("Comment"))

            elt = comment.AppendChild(Dom.CreateElement("Subject"))
            elt.InnerText = "Additional Property"

            elt = comment.AppendChild(Dom.CreateElement("Message"))
            elt.InnerText = String.Empty
        End If


        ' Parties
        Dim parties As XmlNode = eltOrder.AppendChild(Dom.CreateElement("Parties"))

        ' Buyer/Seller
        Dim entBsInfo As List(Of BSINFO) = New BsInfoDAL(args(2), dbEngine).GetRecord(args(1).Trim())

        Dim eltParty As XmlNode = Nothing

        ' Each buyer/seller record becomes one Party. A BSFLAG of "B" means buyer and any other
        ' value means seller; a BSTYPE of "C" marks a business.
        For Each entBs As BSINFO In entBsInfo
            eltParty = parties.AppendChild(Dom.CreateElement("Party"))

            elt = eltParty.AppendChild(Dom.CreateElement("NameType"))
            If entBs.BSFLAG = "B" Then
                elt.InnerText = "Buyer"
            Else
                elt.InnerText = "Seller"
            End If

            elt = eltParty.AppendChild(Dom.CreateElement("IsBusiness"))
            If entBs.BSTYPE = "C" Then
                elt.InnerText = "true"
            Else
                elt.InnerText = "false"
            End If

            If entBs.BSTYPE = "C" Then
                elt = eltParty.AppendChild(Dom.CreateElement("BusinessName"))
                ' The corporation record is looked up by file, flag and order number, and BSORDER
                ' must have a value here. When no record is found, BSNAME is used.
                Dim entCorp As BSCORP = New BsCorpDAL(args(2), dbEngine).GetRecord(args(1).Trim(), entBs.BSFLAG, entBs.BSORDER.Value)
                If Not entCorp Is Nothing Then
                    elt.InnerText = entCorp.CORPNAME
                Else
                    elt.InnerText = entBs.BSNAME
                End If
            Else
                elt = eltParty.AppendChild(Dom.CreateElement("LastName"))
                elt.InnerText = entBs.BSLASTNAME

                elt = eltParty.AppendChild(Dom.CreateElement("FirstName"))
                elt.InnerText = entBs.BSFIRST

                elt = eltParty.AppendChild(Dom.CreateElement("MiddleName"))
                elt.InnerText = entBs.BSMIDDLE
            End If

            elt = eltParty.AppendChild(Dom.CreateElement("Address"))
            elt.InnerText = entBs.BSSTREET

            elt = eltParty.AppendChild(Dom.CreateElement("City"))
            elt.InnerText = entBs.BSCITY

            elt = eltParty.AppendChild(Dom.CreateElement("State"))
            elt.InnerText = entBs.BSSTATE

            elt = eltParty.AppendChild(Dom.CreateElement("Zip"))
            elt.InnerText = entBs.BSZIP

            elt = eltParty.AppendChild(Dom.CreateElement("Phone"))
            ' The first non-empty phone of the three is used, and email works the same way. In VB
            ' a string equal to Nothing also counts as equal to String.Empty, so a Nothing value
            ' is skipped too. If all three are empty, the element stays empty.
            If entBs.BSPHONE1 <> String.Empty Then
                elt.InnerText = entBs.BSPHONE1
            ElseIf entBs.BSPHONE2 <> String.Empty Then
                elt.InnerText = entBs.BSPHONE2
            ElseIf entBs.BSPHONE3 <> String.Empty Then
                elt.InnerText = entBs.BSPHONE3
            End If

            elt = eltParty.AppendChild(Dom.CreateElement("Email"))
            If entBs.BSEMAIL1 <> String.Empty Then
                elt.InnerText = entBs.BSEMAIL1
            ElseIf entBs.BSEMAIL2 <> String.Empty Then
                elt.InnerText = entBs.BSEMAIL2
            ElseIf entBs.BSEMAIL3 <> String.Empty Then
                elt.InnerText = entBs.BSEMAIL3
            End If
        Next

        ' There is always exactly one lender party, built from the master record rather than a
        ' party table.
        Dim partyLender As XmlNode = parties.AppendChild(Dom.CreateElement("Party"))

        elt = partyLender.AppendChild(Dom.CreateElement("NameType"))
        elt.InnerText = "Lender"

        elt = partyLender.AppendChild(Dom.CreateElement("IsBusiness"))
        elt.InnerText = "true"

        elt = partyLender.AppendChild(Dom.CreateElement("BusinessName"))
        elt.InnerText = entCcMaster.LENDNAME

        elt = partyLender.AppendChild(Dom.CreateElement("Address"))
        elt.InnerText = entCcMaster.LENDSTRET1
        ' A second street line is appended after a comma, so "1 Bank Way" and "Suite 2" give "1
        ' Bank Way, Suite 2".
        If entCcMaster.LENDSTRET2 <> String.Empty Then
            elt.InnerText &= ", " & entCcMaster.LENDSTRET2
        End If

        elt = partyLender.AppendChild(Dom.CreateElement("City"))
        elt.InnerText = entCcMaster.LENDCITY

        elt = partyLender.AppendChild(Dom.CreateElement("State"))
        elt.InnerText = entCcMaster.LENDSTATE

        elt = partyLender.AppendChild(Dom.CreateElement("Zip"))
        elt.InnerText = entCcMaster.LENDZIP

        elt = partyLender.AppendChild(Dom.CreateElement("Phone"))
        elt.InnerText = entCcMaster.LENDPHONE1

        elt = partyLender.AppendChild(Dom.CreateElement("Email"))
        elt.InnerText = entCcMaster.LENDEMAIL

        ' InnerXml returns the markup with no declaration and no added indentation.
        Return Dom.InnerXml
    End Function

    ''' <summary>
    ''' Fills the product group list for the property's state and county. On an invalid login it
    ''' asks for new credentials and calls itself again, so credential changes and retries all pass
    ''' through here.
    ''' </summary>
    Private Sub LoadProducts(stateAbbv As String, countyFip As String)
        Dim objSytatoService As WebServicesSoapClient = New WebServicesSoapClient()
        ' An empty county FIPS code shows a message and skips the service call, because CInt below
        ' needs numeric text.
        If objSytatoService Is Nothing OrElse countyFip = String.Empty Then
            MessageBox.Show("Could Not retrieve products")
        Else
            Dim products As OptionGroupResult = objSytatoService.GetCountyProducts(credsCollab.Credential.CollabUserName, credsCollab.Credential.CollabPassword, stateAbbv, CInt(countyFip))
            If products Is Nothing Then
                MessageBox.Show("Could Not retreive products")
            Else
                ' Only this exact reply text is treated as a login failure; any other message
                ' falls through to the success branch. The first two failures prompt for
                ' credentials and retry. The third disables Export, the orders grid and Refresh
                ' until the credentials button resets the count.
                If products.Message = "You supplied an invalid user login" Then
                    MessageBox.Show("There is a problem with your credentials.")
                    _passwordCount += 1
                    If _passwordCount < 3 Then
                        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "Sytato")
                        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                        LoadProducts(HelperFunctions.StateNameToInitials(entProperty.PROPSTATE), countyFip)
                    Else
                        uxExport.Enabled = False
                        uxTitleSearchDocumentsGridView.Enabled = False
                        uxRefreshOrders.Enabled = False
                    End If
                Else
                    ' A successful load re-enables the controls a third failed login disabled.
                    ' RunWorkerCompleted may later disable Export again when the file already has
                    ' orders.
                    uxExport.Enabled = True
                    uxTitleSearchDocumentsGridView.Enabled = True
                    uxRefreshOrders.Enabled = True
                    ' Binding the groups causes a selection, which raises SelectedValueChanged,
                    ' and that handler fills RadListView1 with the chosen group's items.
                    RadDropDownList1.DisplayMember = "Name"
                    RadDropDownList1.ValueMember = "Name"
                    RadDropDownList1.DataSource = products.Data
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the selected group's items, with Id as the value that CreateXml sends as the product
    ''' Id.
    ''' </summary>
    Private Sub RadDropDownList1_SelectedValueChanged(sender As Object, e As EventArgs) Handles RadDropDownList1.SelectedValueChanged
        If RadDropDownList1.SelectedItem IsNot Nothing Then
            Dim item = TryCast(RadDropDownList1.SelectedItem.DataBoundItem, OptionGroup)
            RadListView1.DisplayMember = "Name"
            RadListView1.ValueMember = "Id"
            RadListView1.DataSource = item.Items
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and does not touch any control. It loads the partner responses and
    ''' the file's existing orders, labels each order's refresh count and works out which complete
    ''' order may be brought down. The list is handed over in e.Result.
    ''' </summary>
    Private Sub _titleSearchDocsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _titleSearchDocsThread.DoWork
        Dim titleSearches As New List(Of TitleSearch)

        Try
            Using telteNex As TelteNexClient = New TelteNexClient()
                refreshResponses = telteNex.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
            End Using

            ' The request identifies the file by client number, file number, partner and user
            ' email, and the reply is a JSON list of TitleSearch rows.
            Dim titleSearchRequest As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            titleSearchRequest.Method = "POST"
            titleSearchRequest.Timeout = 60000
            titleSearchRequest.ContentType = "application/json"
            Dim getDocumentsRequest As TitleSearchGetDocumentsRequest = New TitleSearchGetDocumentsRequest

            With getDocumentsRequest
                .ClientNo = args(0)
                .FileNo = args(1).Trim()
                .TitleSearchPartner = partner
                .EmailID = creds.userName
            End With

            Dim requestSerializer As JavaScriptSerializer = New JavaScriptSerializer()
            requestSerializer.MaxJsonLength = Integer.MaxValue

            Dim postJsonString As String = requestSerializer.Serialize(getDocumentsRequest)

            Dim postBuffer As Byte() = Encoding.UTF8.GetBytes(postJsonString)

            titleSearchRequest.ContentLength = postBuffer.Length()

            Using titleSearchPostStream As Stream = titleSearchRequest.GetRequestStream()

                titleSearchPostStream.Write(postBuffer, 0, postBuffer.Length())
            End Using

            Dim responseString As String

            Using titleSearchReader As StreamReader = New StreamReader(titleSearchRequest.GetResponse().GetResponseStream())

                responseString = titleSearchReader.ReadToEnd()

                titleSearches = requestSerializer.Deserialize(Of List(Of TitleSearch))(responseString)
            End Using

            For Each dr In titleSearches
                ' Responses are matched to orders by OrderId. If any match exists but none
                ' contains "<CCMASTER>", the label is "Refresh (1)"; otherwise it shows the
                ' matching count, for example "Refresh (2)" for two matches or "Refresh (0)" when
                ' there are none at all.
                Dim lsts = refreshResponses.Where(Function(i) i.OrderId = dr.OrderID).ToList()
                Dim lst = lsts.Where(Function(i) i.TitleAgentXML.Contains("<CCMASTER>")).ToList()
                If lst.Count = 0 AndAlso lsts.Count > 0 Then
                    dr.partner = "Refresh (1)"
                Else
                    dr.partner = "Refresh (" & CStr(lst.Count()) & ")"
                End If
            Next
        Catch ex As Exception
            ' Any failure in the lookups or the request is written to the console and passed on
            ' to RunWorkerCompleted.
            Console.WriteLine(ex.Message)
            Throw
        End Try
        ' This runs outside the Try, only after the request succeeded. An empty list gives
        ' canUpdate True.
        canUpdate = False
        ' updateID becomes the highest id among complete orders; for example, complete orders with
        ' ids 4 and 9 give 9.
        If titleSearches.Where(Function(I) I.OrderStatus <> "Complete").ToList.Count = 0 Then
            canUpdate = True
            If titleSearches.Where(Function(I) I.OrderStatus = "Complete").Count > 0 Then
                updateID = titleSearches.Where(Function(I) I.OrderStatus = "Complete").OrderByDescending(Function(I) I.id).FirstOrDefault().id
            End If
        End If

        e.Result = titleSearches
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. On an error it disables Export, stops the waiting bar
    ''' and leaves the grid's previous data in place.
    ''' </summary>
    Private Sub _titleSearchDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _titleSearchDocsThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            uxExport.Enabled = False
            uxFilesWaitingBar.StopWaiting()
            uxFilesWaitingBar.Visible = False
            MessageBox.Show("Could not retrieve existing orders: " & e.Error.Message)
            Exit Sub
        End If
        uxTitleSearchDocumentsGridView.TableElement.BeginUpdate()
        uxTitleSearchDocumentsGridView.SortDescriptors.Clear()
        ' Sorts newest first by CreateDateTime, so making row 0 current selects the latest order.
        uxTitleSearchDocumentsGridView.SortDescriptors.Add(New SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxTitleSearchDocumentsGridView.EnableSorting = True

        uxTitleSearchDocumentsGridView.DataSource = e.Result

        ' e.Result is an Object, so Count is late-bound. When the file already has any order,
        ' Export is disabled and further changes go through the grid commands.
        If Not e.Result Is Nothing AndAlso e.Result.Count > 0 Then
            uxTitleSearchDocumentsGridView.ChildRows.Item(0).IsCurrent = True
            uxExport.Enabled = False
        End If

        uxTitleSearchDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)

        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    Private Sub RadDropDownList1_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles RadDropDownList1.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList1.Font
    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Dispatches on the command column name. Every command except View and AddDocs refetches the
    ''' orders grid after its dialog or call finishes. Refresh does so only when responses exist.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick

        Select Case e.Column.Name
            Case "View"
                Using frm As JalsaLorDocuments = New JalsaLorDocuments
                    frm.args = args
                    frm.credsCollab = credsCollab
                    frm.partnerName = partner
                    frm.isXChangeClient = False
                    frm.creds = creds
                    frm.orderId = CStr(e.Row.Cells("OrderId").Value)
                    frm.clientId = clientId
                    frm.ccMasterId = ccMasterId
                    frm.dbEngine = dbEngine
                    frm.ShowDialog()
                End Using
            ' Fetches a fresh response list rather than reusing refreshResponses. With no
            ' responses nothing happens: no dialog opens and no reload runs.
            Case "Refresh"
                Dim responses As tblTitlePartnerResponse() = Nothing
                Using telteNex As TelteNexClient = New TelteNexClient()
                    responses = telteNex.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                End Using
                If responses.Count > 0 Then
                    Dim dal As CritItemsDAL = New CritItemsDAL(args(2), dbEngine)
                    ' The received date goes on the required item saved for this file's master and
                    ' client ids.
                    dal.UpdateRecordReceivedDate(ccMasterId.ToString() & "-" & clientId, CStr(Now), args(1).Trim())
                    ' The first response containing the master-record tag opens in the differences
                    ' dialog. Otherwise the dialog opens with an empty response for the first
                    ' response, and then the documents dialog opens for the clicked row.
                    Dim refreshresponse = responses.Where(Function(i) i.TitleAgentXML.Contains("<CCMASTER")).FirstOrDefault()
                    If Not refreshresponse Is Nothing Then
                        Using dialog As CcDifferences = New CcDifferences
                            dialog.args = args
                            dialog.DbEngine = dbEngine
                            dialog.Response = refreshresponse.TitleAgentXML
                            dialog.OrderId = refreshresponse.OrderId
                            dialog.PartnerName = partner
                            dialog.responseId = refreshresponse.id
                            dialog.CcMasterId = ccMasterId
                            dialog.ClientId = clientId
                            dialog.Creds = creds
                            dialog.ShowDialog()
                        End Using
                    Else
                        Using dialog As CcDifferences = New CcDifferences
                            dialog.args = args
                            dialog.DbEngine = dbEngine
                            dialog.Response = String.Empty
                            dialog.OrderId = responses(0).OrderId
                            dialog.PartnerName = partner
                            dialog.responseId = responses(0).id
                            dialog.CcMasterId = ccMasterId
                            dialog.ClientId = clientId
                            dialog.Creds = creds
                            dialog.ShowDialog()
                        End Using
                        Using frm As JalsaLorDocuments = New JalsaLorDocuments
                            frm.args = args
                            frm.credsCollab = credsCollab
                            frm.partnerName = partner
                            frm.isXChangeClient = False
                            frm.creds = creds
                            frm.orderId = CStr(e.Row.Cells("OrderId").Value)
                            frm.clientId = clientId
                            frm.ccMasterId = ccMasterId
                            frm.dbEngine = dbEngine
                            frm.ShowDialog()
                        End Using
                    End If
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    _titleSearchDocsThread.RunWorkerAsync()
                End If
            Case "Update"
                If MessageBox.Show("Are you sure you want to update this order?", "Update Order", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                Dim ccXmlDocument As String = String.Empty
                ' Update sends the same XML as a new order but without Products, addressed by the
                ' row's ParentOrderID, which must convert to Integer.
                ccXmlDocument = CreateXml(True)
                Dim response As String = String.Empty
                Dim objSytatoService As WebServicesSoapClient = New WebServicesSoapClient()
                If objSytatoService IsNot Nothing Then
                    Dim searchItem As TitleSearch = e.Row.DataBoundItem
                    response = objSytatoService.UpdateOrder(credsCollab.Credential.CollabUserName, credsCollab.Credential.CollabPassword, CInt(searchItem.ParentOrderID), ccXmlDocument)
                    ' A "received" reply, compared case-insensitively, is replaced with a success
                    ' message. Any other reply is shown as the service returned it.
                    If response.ToLower() = "received" Then
                        response = "Order Successfully Updated"
                    End If
                    If partner = "Sytato" Then
                        MessageBox.Show(response, "Sytato Title Search Update")
                    Else
                        MessageBox.Show(response, partner)
                    End If
                End If
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                _titleSearchDocsThread.RunWorkerAsync()
            Case "BringDown"
                Using frm As BringDownSytato = New BringDownSytato
                    frm.credsCollab = credsCollab
                    frm.creds = creds
                    frm.FileNo = args(1).Trim()
                    frm.DataPath = args(2)
                    frm.ClientNo = args(0)
                    frm.clientId = clientId
                    frm.ccMasterId = ccMasterId
                    frm.DocsInCloud = docsInCloud
                    Dim row As TitleSearch = e.Row.DataBoundItem
                    ' The row's OrderID is passed as the dialog's OrderGuid and its ParentOrderID
                    ' as the dialog's OrderID. The Update command sends the same ParentOrderID to
                    ' the service.
                    frm.OrderGuid = row.OrderID
                    frm.OrderID = row.ParentOrderID
                    frm.clientId = clientId
                    frm.ccMasterId = ccMasterId
                    frm.ShowDialog()
                End Using
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                _titleSearchDocsThread.RunWorkerAsync()
            Case "AddDocs"
                Using frm As AddDocumentsSytato = New AddDocumentsSytato
                    frm.credsCollab = credsCollab
                    frm.creds = creds
                    frm.FileNo = args(1).Trim()
                    frm.DataPath = args(2)
                    frm.ClientNo = args(0)
                    frm.clientId = clientId
                    frm.ccMasterId = ccMasterId
                    frm.DocsInCloud = docsInCloud
                    ' The documents are tied to the order by the row's OrderId cell. The orders
                    ' grid is not reloaded after this dialog.
                    frm.OrderGuid = CStr(e.Row.Cells("OrderId").Value)
                    frm.clientId = clientId
                    frm.ccMasterId = ccMasterId
                    frm.ShowDialog()
                End Using
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the orders grid on demand. This throws if a fetch is already in progress.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        _titleSearchDocsThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Resetting the count first gives the new login three more tries inside LoadProducts.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        _passwordCount = 0
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "Sytato")
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        LoadProducts(HelperFunctions.StateNameToInitials(entProperty.PROPSTATE), countyFip)
    End Sub

    Private Sub uxClassicImport_Click(sender As Object, e As EventArgs) Handles uxClassicImport.Click
        Using dialog As OpenFileDialog = New OpenFileDialog()
            dialog.AddExtension = True
            dialog.CheckFileExists = True
            dialog.CheckPathExists = True
            dialog.Title = "Select Import File"
            dialog.Filter = "xml files (*.xml)|*.xml"
            dialog.FilterIndex = 0
            dialog.Multiselect = False

            ' An XML file chosen by the user is shown in the differences dialog with -1 for both
            ' the order id and the response id, where the Refresh command passes the ids of a
            ' stored partner response.
            If dialog.ShowDialog() = DialogResult.OK Then
                Dim doc As XmlDocument = New XmlDocument()
                doc.Load(dialog.FileName)
                Using dialog2 As CcDifferences = New CcDifferences
                    dialog2.args = args
                    dialog2.DbEngine = dbEngine
                    dialog2.Response = doc.InnerXml
                    dialog2.OrderId = CStr(-1)
                    dialog2.PartnerName = partner
                    dialog2.responseId = -1
                    dialog2.CcMasterId = ccMasterId
                    dialog2.ClientId = clientId
                    dialog2.Creds = creds
                    dialog2.ShowDialog()
                End Using
            End If
        End Using
    End Sub

    Private Sub uxTitleSearchDocumentsGridView_Click(sender As Object, e As EventArgs) Handles uxTitleSearchDocumentsGridView.Click

    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        Process.Start("http://webinar.example/tutorial.html")
    End Sub

    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Refresh" Then

        ElseIf e.CellElement.ColumnInfo.Name = "BringDown" Then
            ' The BringDown button appears only on the newest complete order, and only when every
            ' order is complete. Both branches set visibility because the grid reuses cell
            ' elements between rows.
            Dim row As TitleSearch = e.Row.DataBoundItem
            If row.OrderStatus = "Complete" AndAlso canUpdate AndAlso row.id = updateID Then
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
        ' Command buttons that carry an image lose their fill and border, so only the image shows.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim cell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If cell IsNot Nothing Then
                If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    DirectCast(cell.CommandButton.ButtonFillElement, FillPrimitive).Visibility = ElementVisibility.Collapsed
                    DirectCast(cell.CommandButton.BorderElement, BorderPrimitive).Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The close is refused while the worker is running, so the user has to close the form again
    ''' once the fetch finishes.
    ''' </summary>
    Private Sub SytatoTitleSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If _titleSearchDocsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the upload form modally, then looks up the stored document id by file name alone (no
    ''' folder) for this client and file. Any exception is shown and 0 is returned, and
    ''' SubmitDocuments then skips the row.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            Using frm As RadForm1 = New RadForm1
                frm.creds = creds
                frm.uploadDocumentFullName = docName
                frm.ccMasterId = ccMasterId
                frm.clientId = clientId
                frm.ShowDialog()
            End Using
            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function

#Region "Documents"

    ''' <summary>
    ''' Rebuilds allDocs and rebinds the grid. Any exception inside the Try is swallowed, so a
    ''' failure leaves a partial or empty list, but the final grid refresh still runs.
    ''' </summary>
    Private Sub LoadDocuments()
        Try
            ' Clear
            allDocs.Clear()
            ' The file number is made into a valid folder name before it is used in archive paths.
            Dim fileNumberStripped As String = HelperFunctions.ValidFileName(args(1).Trim())
            If docsInCloud = False Then
                Dim fullName As String = args(2).Trim() + "ARCHIVE DOCUMENTS\" + fileNumberStripped

                If IO.Directory.Exists(fullName) Then
                    Dim directoryInfo As IO.DirectoryInfo = New IO.DirectoryInfo(fullName)
                    Dim allFiles = directoryInfo.GetFiles("*.*")
                    If allFiles.Count <> 0 Then
                        For Each fileInfo In allFiles
                            Dim extension As String = IO.Path.GetExtension(fileInfo.FullName).ToUpper

                            ' The extension is upper-cased before the test, so ".pdf" and ".Tif"
                            ' both pass. Local files get Id "0", and their date is the last write
                            ' time.
                            If extension = ".TIF" OrElse extension = ".TIFF" OrElse extension = ".PDF" Then
                                Dim currentDoc As Models.Simplifile.Documents = New Models.Simplifile.Documents
                                currentDoc.Name = fileInfo.Name
                                currentDoc.FullName = fullName & "\" & currentDoc.Name
                                currentDoc.CreateDate = CStr(fileInfo.LastWriteTime)
                                currentDoc.Selected = False
                                currentDoc.Type = String.Empty
                                currentDoc.Id = CStr(0)
                                allDocs.Add(currentDoc)
                            End If

                        Next
                    End If
                End If
            Else
                Dim cloudData As ccData = New ccData()
                ' This call runs before Docs.dat is read from the same archive folder, and its
                ' FullName points into the Downloads subfolder.
                cloudData.GetUploadDocumentsList(args(0).Trim(), args(1).Trim(), args(2).Trim())

                If IO.File.Exists(args(2).Trim() & "ARCHIVE DOCUMENTS\" & fileNumberStripped & "\Docs.dat") Then
                    Using parser As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(args(2).Trim() & "ARCHIVE DOCUMENTS\" & fileNumberStripped & "\Docs.dat")
                        parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        parser.SetDelimiters(",")

                        While Not parser.EndOfData
                            Try
                                Dim fields As String() = parser.ReadFields()
                                Dim field As String
                                Dim document = New Models.Simplifile.Documents
                                Dim fieldCount As Integer = 0
                                ' Docs.dat fields are positional: the first is the name, the
                                ' second the id and the third the create date. Extra fields are
                                ' ignored, and a short line leaves the missing properties unset.
                                For Each field In fields
                                    fieldCount = fieldCount + 1
                                    Select Case fieldCount
                                        Case 1
                                            document.Name = field
                                            Continue For
                                        Case 2
                                            document.Id = field
                                            Continue For
                                        Case 3
                                            document.CreateDate = field
                                            Continue For
                                    End Select
                                Next

                                document.Selected = False
                                document.Type = String.Empty
                                document.FullName = args(2).Trim() & "ARCHIVE DOCUMENTS\" & fileNumberStripped & "\Downloads\" & document.Name
                                Dim extension As String = IO.Path.GetExtension(document.Name).ToUpper
                                If extension = ".TIF" OrElse extension = ".TIFF" OrElse extension = ".PDF" Then
                                    allDocs.Add(document)
                                End If
                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' A malformed line is reported and skipped, and reading continues
                                ' with the next line.
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            End Try
                        End While
                    End Using
                End If

                ' Only the cloud list is sorted by name; the local list keeps the order GetFiles
                ' returned.
                allDocs = (From d In allDocs _
                           Order By d.Name _
                           Select d).ToList()
            End If

            uxDocsGridView.Columns(1).MinWidth = 90
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs

            HelperFunctions.ResizeGridColumns(uxDocsGridView)

        Catch ex As Exception
        End Try

        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' Commits a checkbox edit at once, so a row's Select value changes as soon as it is clicked
    ''' rather than when the cell loses focus.
    ''' </summary>
    Private Sub uxDocsGridView_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            ' Make sure checkbox is updated
            If TypeOf uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                uxDocsGridView.EndEdit()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The handler is removed before it is added, so initializing the editor many times leaves only
    ''' one handler attached.
    ''' </summary>
    Private Sub uxDocsGridView_CellEditorInitialized(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        If e.Column.Name = "DocType" Then
            RemoveHandler CType(CType(uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler CType(CType(uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement).PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If

    End Sub

    ''' <summary>
    ''' Measures each visual item's text and makes the popup at least 20 pixels wider than the
    ''' widest one. Only items that already have visual elements in the stack container are
    ''' measured.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim editorElement As RadDropDownListEditorElement = CType(sender, RadDropDownListEditorElement)

            Dim maxObserved As Integer = 0

            Dim stack As DefaultListControlStackContainer = DirectCast(editorElement.ListElement.Children(0), DefaultListControlStackContainer)

            For Each item As RadListVisualItem In stack.Children
                Dim element As LightVisualElement = DirectCast(item, LightVisualElement)
                Dim textParams As TextParams = New TextParams()
                textParams.text = item.Text

                If element.GetTextSize(textParams).Width > maxObserved Then
                    maxObserved = element.GetTextSize(textParams).ToSize().Width
                End If
            Next

            editorElement.Popup.MinimumSize = New Size(maxObserved + 20, 20)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            Dim doc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            ' Documents marked Opened make every cell in their row read-only, and the download
            ' command skips read-only checked rows.
            uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = doc.Opened

            Select Case e.Column.Name.ToLower()
                Case "select"
                    e.CellElement.Enabled = Not doc.Opened

                Case "docname"
                    ' Icons are cached in ImageList1 by extension. An extension without a dot,
                    ' including an empty one, gets a leading dot, so files without an extension
                    ' share the "." key.
                    Dim extension As String = IO.Path.GetExtension(e.CellElement.Text)
                    If extension.IndexOf(".") = -1 Then
                        extension = "." & extension
                    End If

                    If Not ImageList1.Images.ContainsKey(extension) Then
                        ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
                    End If

                    e.CellElement.Image = ImageList1.Images(extension)
                    e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
                    e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText

                Case "upload"
                    ' The upload cell is enabled only while the row's Select box is checked and
                    ' the document is not opened.
                    e.CellElement.Enabled = CBool(uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value)

                    If doc.Opened Then
                        e.CellElement.Enabled = False
                    End If

            End Select

            If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
                Dim cell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
                If cell IsNot Nothing Then
                    If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        DirectCast(cell.CommandButton.ButtonFillElement, FillPrimitive).Visibility = ElementVisibility.Collapsed
                        DirectCast(cell.CommandButton.BorderElement, BorderPrimitive).Visibility = ElementVisibility.Collapsed
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any command cell downloads every checked, editable row. Only cloud mode downloads, by
    ''' document id, into the Downloads folder. The grid and allDocs are then emptied.
    ''' </summary>
    Private Sub uxDocsGridView_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        Try
            Dim i As Integer
            For i = 0 To uxDocsGridView.Rows.Count - 1
                If uxDocsGridView.Rows(i).Cells(0).Value = True AndAlso uxDocsGridView.Rows(i).Cells(0).ReadOnly = False Then
                    Dim docName As String = CStr(uxDocsGridView.Rows(i).Cells(1).Value)
                    Dim fileNumberStripped As String = HelperFunctions.ValidFileName(args(1).Trim())
                    If docsInCloud Then
                        Dim cloudData As New ccData
                        If Not cloudData Is Nothing Then
                            Dim document As Models.Simplifile.Documents = TryCast(uxDocsGridView.Rows(i).DataBoundItem, Models.Simplifile.Documents)
                            If Not document Is Nothing Then
                                cloudData.DownloadDocumentFromCloud(args(0).Trim(), args(1).Trim(), document.Id, args(2).Trim() & "ARCHIVE DOCUMENTS\" & fileNumberStripped & "\Downloads\", args(2).Trim())
                            End If
                        End If
                    End If
                End If
            Next

            uxDocsGridView.DataSource = Nothing
            allDocs = New List(Of Models.Simplifile.Documents)
        Catch ex As Exception
        End Try

        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The dialog starts in the file's archive folder. Chosen files are handled in FileOk.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1)))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        For Each fileNameToOpen In OpenFileDialog1.FileNames
            Dim fileExists As Boolean = False
            ' Make sure file not already opened
            For Each doc As Models.Simplifile.Documents In allDocs
                ' Files are matched by full path, ignoring case, so picking a file already listed
                ' does not add it twice.
                If doc.FullName.ToUpper() = fileNameToOpen.ToUpper() Then
                    fileExists = True
                    Exit For
                End If
            Next

            If Not fileExists Then
                Dim newDoc As Models.Simplifile.Documents = New Models.Simplifile.Documents
                ' New files start checked with Id "0", so SubmitDocuments uploads them before
                ' posting.
                newDoc.Selected = True
                newDoc.Name = IO.Path.GetFileName(fileNameToOpen)
                newDoc.FullName = fileNameToOpen
                newDoc.Id = CStr(0)
                allDocs.Add(newDoc)
            End If
        Next

        ' Clearing the data source first forces the grid to rebind to the same list instance, so
        ' the new items appear.
        uxDocsGridView.DataSource = Nothing
        uxDocsGridView.DataSource = allDocs
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
        If allDocs.Count > 0 Then
            uxDocsGridView.ChildRows.Item(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxDocsGridView)

    End Sub

#End Region

End Class
