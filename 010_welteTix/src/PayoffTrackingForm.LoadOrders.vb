' Loads one closing file for the form and shows it with its payoff tracking orders. On load, the
' file is fetched from the ccLink service using args(0) and the trimmed args(1), and the form
' closes with an error marker if nothing comes back. Agent, property, date and buyer and seller
' fields are then filled from that one ccFile object, so it must be loaded before any field is
' set. After saved documents fill the attachment grid, GetPaymentTrackingOrders posts a JSON
' request for the same client, file and partner and binds the returned orders to a grid, newest
' first.
Imports dalreZa
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports EASendMail
Imports Telerik.WinControls

Partial Public Class PayoffTrackingForm
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub PaymentTrackingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Services Gateway - Payoff Tracking (" & partner & ") - " & args(1).Trim()

        Refresh()

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo

        Dim ccBuyerInfo As List(Of ccLink.BSINFO)
        Dim buyers As String
        Dim ccSellerInfo As List(Of ccLink.BSINFO)
        Dim sellers As String

        ' The wait cursor spans the whole load, and any exception inside shows its message,
        ' leaving the form filled only up to the failing step.
        Using New WaitCursor
            Try
                Using client As New ccLink.TelteNexClient
                    ccFile = client.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim())
                    If ccFile Is Nothing Then
                        'it is possible to not get a record back if one of the parties is missing a state ID
                        'program will fail, but file can still be submitted through CCLink
                        MessageBox.Show("Could not submit order. Data Retrieval Error.")
                        ' The error marker is set before closing so the failure stays recorded in
                        ' errorDesc.
                        errorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                End Using

                If ccFile.CCMaster.REFINANCE = True Then uxRefinance.ToggleState = Enumerations.ToggleState.[On]
                uxNameTextBox.Text = ccFile.CCMaster.SETLAGENT
                uxAgentStreetTextBox.Text = ccFile.CCMaster.SETLSTREET
                uxAgentCityStateZipTextBox.Text = ccFile.CCMaster.SETLCITYST
                uxContactTextBox.Text = args(3)
                uxEmailTextBox.Text = args(4)
                uxPhoneNumberTextBox.Text = ccFile.CCMaster.SETLPHONE
                uxFileNumberTextBox.Text = ccFile.CCMaster.FILENO
                ' Defaults are today and three days later; when CLOSEDATE is present the need-by
                ' date moves three days before it instead, e.g. closing on the 10th gives a
                ' need-by of the 7th.
                uxClosingDateDatePicker.Value = Now.ToShortDateString()
                uxNeedByDate.Value = uxClosingDateDatePicker.Value.AddDays(3)
                If ccFile.CCMaster.CLOSEDATE IsNot Nothing Then
                    uxClosingDateDatePicker.Value = ccFile.CCMaster.CLOSEDATE
                    uxNeedByDate.Value = uxClosingDateDatePicker.Value.AddDays(-3)
                End If
                ' Only the first property record is shown; an empty Property list throws here and
                ' lands in the Catch below.
                uxStreetTextBox.Text = ccFile.Property(0).PROPSTREET
                uxCityTextBox.Text = ccFile.Property(0).PROPCITY
                uxStateTextBox.Text = ccFile.Property(0).PROPSTATE
                uxZipTextBox.Text = ccFile.Property(0).PROPZIP
                uxCountyTextBox.Text = ccFile.Property(0).PROPCOUNTY
                uxParcelIdTextBox.Text = ccFile.Property(0).PARCELID
                uxLegalTextBox.Text = ccFile.Property(0).SHORTLEGAL

                uxBuyerInfoTextBox.Text = ccFile.CCMaster.BNAMES
                'need to sort by order
                ccBuyerInfo = (From b In ccFile.BSInfo Where b.BSFLAG = "B" Order By b.BSORDER Select b).ToList()
                buyers = String.Empty
                ' Up to three addresses per buyer are appended, each followed by "; ", and VB's <>
                ' String.Empty also skips Nothing values.
                For Each buyer As ccLink.BSINFO In ccBuyerInfo
                    If buyer.BSEMAIL1 <> String.Empty Then buyers &= buyer.BSEMAIL1 & "; "
                    If buyer.BSEMAIL2 <> String.Empty Then buyers &= buyer.BSEMAIL2 & "; "
                    If buyer.BSEMAIL3 <> String.Empty Then buyers &= buyer.BSEMAIL3 & "; "
                Next
                ' Trimming first makes the trailing semicolon the last character, e.g. "a@x; b@x;
                ' " becomes "a@x; b@x;" and then "a@x; b@x".
                buyers = buyers.Trim
                If buyers.Length > 0 AndAlso buyers.Substring(buyers.Length - 1, 1) = ";" Then buyers = buyers.Substring(0, buyers.Length - 1)
                uxBuyerInfoEmail.Text = buyers
                ' buyers is cleared here and not read again in this method.
                buyers = String.Empty

                uxSellerInfoTextBox.Text = ccFile.CCMaster.SNAMES
                'need to sort by order
                ccSellerInfo = (From b In ccFile.BSInfo Where b.BSFLAG = "S" Order By b.BSORDER Select b).ToList()
                sellers = String.Empty
                ' Seller addresses are built the same way as the buyer list above.
                For Each seller As ccLink.BSINFO In ccSellerInfo
                    If seller.BSEMAIL1 <> String.Empty Then sellers &= seller.BSEMAIL1 & "; "
                    If seller.BSEMAIL2 <> String.Empty Then sellers &= seller.BSEMAIL2 & "; "
                    If seller.BSEMAIL3 <> String.Empty Then sellers &= seller.BSEMAIL3 & "; "
                Next
                sellers = sellers.Trim
                If sellers.Length > 0 AndAlso sellers.Substring(sellers.Length - 1, 1) = ";" Then sellers = sellers.Substring(0, sellers.Length - 1)
                uxSellerInfoEmail.Text = sellers

                ' The saved documents are shown in the attachment grid and also kept in _docs.
                _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim(), docsInCloud, uxAttachDocumentsGridView)

                ' Orders load last; this method handles its own errors, so they never reach the
                ' Catch below.
                GetPaymentTrackingOrders()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub GetPaymentTrackingOrders()
        Dim objReq As Net.WebRequest = Nothing
        Try
            objReq = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/PaymentTracking/GetPaymentTrackingDocumentsByPartner"))
            objReq.Method = "POST"
            ' Timeout is in milliseconds.
            objReq.Timeout = 60000 'one minute
            objReq.ContentType = "application/json"
            Dim lienSearchRequest As New LienSearchGetDocumentsRequest
            lienSearchRequest.ClientNo = args(0)
            lienSearchRequest.FileNo = args(1).Trim
            lienSearchRequest.LienSearchPartner = partner
            lienSearchRequest.EmailID = creds.userName
            ' The raised MaxJsonLength lets the same serializer deserialize a large response
            ' without hitting the default length limit.
            Dim js As New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim json As String = js.Serialize(lienSearchRequest)
            Dim data() As Byte = System.Text.Encoding.UTF8.GetBytes(json)
            ' ContentLength is the UTF-8 byte count, not the string length, and must be set before
            ' the request stream is opened.
            objReq.ContentLength = data.Length
            Using writer = objReq.GetRequestStream
                writer.Write(data, 0, data.Length)
            End Using

            Dim payoffTrackingDocs As List(Of ccLink.tblPaymentTracking)
            ' GetResponse throws on an error status or timeout, which skips the grid update.
            Using reader = New System.IO.StreamReader(objReq.GetResponse.GetResponseStream)
                Dim jsonResponse As String = reader.ReadToEnd()
                payoffTrackingDocs = js.Deserialize(Of List(Of ccLink.tblPaymentTracking))(jsonResponse)
            End Using

            uxPaymentTrackingOrdersGridView.AutoGenerateColumns = False
            uxPaymentTrackingOrdersGridView.SortDescriptors.Clear()
            uxPaymentTrackingOrdersGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
            uxPaymentTrackingOrdersGridView.EnableSorting = True
            uxPaymentTrackingOrdersGridView.DataSource = payoffTrackingDocs
            uxPaymentTrackingOrdersGridView.HideSelection = True
            ' The first row, the newest after sorting, is made current only when the list is
            ' non-empty, since ChildRows(0) needs at least one row.
            If payoffTrackingDocs.Count > 0 Then
                uxPaymentTrackingOrdersGridView.ChildRows(0).IsCurrent = True
            End If
            HelperFunctions.ResizeGridColumns(uxPaymentTrackingOrdersGridView)


        Catch ex As Exception
            ' Failures are only written to the console, so the user sees the grid unchanged with
            ' no message.
            Console.WriteLine(ex.Message)
        End Try

    End Sub

End Class
