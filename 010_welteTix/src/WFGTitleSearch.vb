' Lets the user order WFG title searches for one file and track the orders already placed. Load
' reads company options and sets the need-by date. Shown looks up the property's zip and state,
' gets a FIPS code and the state's agency codes, then starts two background workers: one loads
' saved documents and the other loads existing orders with their current status. Choosing an
' agency loads product types using the stored FIPS code. Submitting uploads the checked documents,
' posts the order and records a required item; clicking an order's command cell checks its status
' and, once processed, opens WFGDifferences. The form cannot close while either worker is busy.
Imports System.Drawing.Text
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Xml
Imports Newtonsoft.Json.Linq
Imports IxmeFen.Entities
Imports IxmeFen.Dal
Imports System.ComponentModel
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Public Class WFGTitleSearch
#Region "Declarations/Properties"
    ''' <summary>
    ''' Args(0) is sent as the client number and Args(1), trimmed, as the file number. Args(2) is
    ''' the data path given to the DAL classes and used to find Options.xml and the archive folder.
    ''' Load reads Args(1) and Args(2) first, so the caller must supply at least three entries.
    ''' </summary>
    Public Args As String()
    Public ErrorDesc As String = "**SUCCESS**"
    Public Logo As Image = Nothing
    Public Partner As String = String.Empty
    ''' <summary>
    ''' userName is shown on the form and sent as the order's email ID; userName and userPassword
    ''' are also used to look up uploaded document IDs.
    ''' </summary>
    Public Creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' When True, checked rows that already hold a document ID in column 3 reuse it instead of
    ''' uploading again. The flag is also passed to saved-document loading and to WFGDifferences.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    Public CcMasterId As Long = 0
    Public ClientId As Integer = 0
    Public DbEngine As DbRoutines = Nothing
    Public EntCcMaster As ccLink.CCMASTER
    ''' <summary>
    ''' Added as a query parameter to the geo, agency, product, status and data calls, and placed in
    ''' the order body.
    ''' </summary>
    Public AuthToken As String = String.Empty
    ''' <summary>
    ''' The partner login. It is changed through btnCredentials and copied into the collaboration
    ''' credential that is handed to WFGDifferences.
    ''' </summary>
    Public WFGUserId As String = String.Empty
    Public WFGUserPassword As String = String.Empty

    ''' <summary>
    ''' Replaced on the worker thread by TitleSearchDocsThread_DoWork and bound on the UI thread by
    ''' its completion handler. Each run assigns a new list rather than changing the bound one.
    ''' </summary>
    Private titleSearchDocs As New List(Of ccLink.TitleSearch)
    ''' <summary>
    ''' Set in Shown from the property zip code and read by the agency selection handler when it
    ''' requests product types.
    ''' </summary>
    Private fipsCode As String = String.Empty
    ''' <summary>
    ''' Source of the attach-documents grid. Both the saved-documents worker and FileOk replace it
    ''' as a whole.
    ''' </summary>
    Private docs As New List(Of AttachDocuments)

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can wire DoWork and RunWorkerCompleted.
    ''' Both workers are started from UI event handlers.
    ''' </summary>
    Private WithEvents TitleSearchDocsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents SavedDocumentsThread As New System.ComponentModel.BackgroundWorker
#End Region
    ''' <summary>
    ''' Runs before the form is shown: fills the toolbar labels, then sets the need-by date from the
    ''' file's record and the company options.
    ''' </summary>
    Private Sub WFGTitleSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = Logo
        Me.Text = "Services Gateway - Title Search (WFG) - " + Args(1).Trim
        uxUser.Text = Creds.userName
        uxDocsInCloud.Text = DocsInCloud.ToString
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        If Not btnCredentials.Visible Then
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = WFGUserId
        End If

        ' These defaults apply when Options.xml lacks the node or holds "0" or an empty value. The
        ' InnerText is assigned to an Integer by implicit conversion, so non-numeric text throws
        ' here.
        Dim nCriticalDateDaysAfterOrderDate As Integer = 5
        Dim nCriticalDateDays As Integer = 3

        Dim xmlOptionsDoc As XmlDocument = New XmlDocument()
        xmlOptionsDoc.XmlResolver = Nothing
        ' Uppercases Args(2), drops its last six characters and appends \Options.xml. For example,
        ' a 20-character value keeps its first 14 characters. External references in the file are
        ' not fetched because XmlResolver is Nothing.
        xmlOptionsDoc.Load(Args(2).ToUpper.Substring(0, Args(2).Length - 6) & "\Options.xml")
        Dim xmlNode = xmlOptionsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
        If xmlNode IsNot Nothing AndAlso (xmlNode.InnerText <> "0" AndAlso xmlNode.InnerText <> String.Empty) Then nCriticalDateDays = xmlNode.InnerText
        xmlNode = xmlOptionsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
        If xmlNode IsNot Nothing AndAlso (xmlNode.InnerText <> "0" AndAlso xmlNode.InnerText <> String.Empty) Then nCriticalDateDaysAfterOrderDate = xmlNode.InnerText

        ' The record is fetched by the trimmed file number. It may be Nothing, and the branches
        ' below handle that case.
        Dim rdDal = New CcMasterDAL(Args(2), DbEngine)
        EntCcMaster = rdDal.GetRecord(Args(1).Trim)
        ' Priority: a real ORDBACKDAT wins. Next, with no record or no close date, the date is
        ' today plus the after-order days (default 5). Otherwise it is the close date minus the
        ' critical days: a close date of the 20th with the default 3 gives the 17th.
        If EntCcMaster IsNot Nothing AndAlso EntCcMaster.ORDBACKDAT IsNot Nothing AndAlso EntCcMaster.ORDBACKDAT <> Date.MinValue Then
            uxNeedByDatePicker.Value = EntCcMaster.ORDBACKDAT.Value.ToString("MM/dd/yyyy")
        ElseIf EntCcMaster Is Nothing OrElse EntCcMaster.CLOSEDATE Is Nothing Then
            uxNeedByDatePicker.Value = Now.AddDays(nCriticalDateDaysAfterOrderDate)
        Else
            uxNeedByDatePicker.Value = EntCcMaster.CLOSEDATE.Value.AddDays(-nCriticalDateDays)
        End If
    End Sub
    ''' <summary>
    ''' Runs after the form appears so the wait cursor shows during the chained calls: property,
    ''' then FIPS code, then agencies, then the background loads.
    ''' </summary>
    Private Sub WFGTitleSearch_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim stateCode As String = String.Empty
        Dim zipCode As String = String.Empty

        Using waitCursor As New WaitCursor
            Try
                Using client As New ccLink.TelteNexClient
                    ' Only the first property's zip and state are used. If there are no
                    ' properties, both stay empty and the next requests are still sent with empty
                    ' values.
                    Dim propertyList As List(Of ccLink.PROPERTY) = client.GetPropertyListByCCMasterID(Me.ClientId, Me.CcMasterId).ToList()
                    If propertyList IsNot Nothing AndAlso propertyList.Count > 0 Then
                        zipCode = propertyList(0).PROPZIP
                        stateCode = propertyList(0).PROPSTATE
                    End If
                End Using


                Dim request As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/GetGeoInformation" & "?ZipCode=" & zipCode & "&AuthenticationToken=" & Me.AuthToken))
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                        .MaxJsonLength = Integer.MaxValue
                    }

                Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                    Me.fipsCode = reader.ReadToEnd()

                    ' The body is a JSON string literal, so it is read as text and then
                    ' deserialized to remove the surrounding quotes and escapes. For example, a
                    ' quoted abc becomes abc.
                    Me.fipsCode = serializer.Deserialize(Of String)(fipsCode)
                End Using

                ' Close here is not cancelled by the Closing handler, because neither worker has
                ' been started yet.
                If Me.fipsCode = String.Empty Then
                    MessageBox.Show("Could not retrieve Fips Code.")
                    Me.Close()
                    Exit Sub
                End If

                Dim agencyCodes As New List(Of AgencyCode)
                ' The property's state name is converted to initials before being sent as
                ' StateCode.
                request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/GetAgencyCodes" & "?AuthenticationToken=" & Me.AuthToken & "&StateCode=" & HelperFunctions.StateNameToInitials(stateCode)))

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                    Dim responseString As String = reader.ReadToEnd()

                    agencyCodes = serializer.Deserialize(Of List(Of AgencyCode))(responseString)
                End Using

                ' Display and value members are set before DataSource so the bound items use them.
                ' The agency selection handler reads fipsCode, so the FIPS code is fetched before
                ' agencies are bound.
                uxAgencyCodes.DisplayMember = "AgencyName"
                uxAgencyCodes.ValueMember = "AgencyId"
                uxAgencyCodes.DataSource = agencyCodes

                ' Both workers run at the same time. Their completion handlers fill separate
                ' grids, and Closing waits for both to finish.
                Me.SavedDocumentsThread.RunWorkerAsync()

                Me.TitleSearchDocsThread.RunWorkerAsync()

                Me.uxOrderTypesDropDown.ListElement.Font = uxOrderTypesLabel.Font
            Catch ex As Exception
                ' Any failure in the chain is shown, and the form stays open with whatever was
                ' bound before the failure.
                MessageBox.Show(ex.Message, "Error")
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Submits a new order. For two client IDs it first collects deadline dates. It then uploads
    ''' the checked documents, posts the order and records a required item; on success it resets the
    ''' inputs and refreshes the order list.
    ''' </summary>
    Private Sub uxGetTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetTitleSearchButton.Click
        Dim effDateResult As New EffDate
        ' Only for client IDs 591 and 857 a DeadlineDates dialog collects effective and deadline
        ' dates. If the dialog returns success False, the submit stops before any upload or
        ' request.
        If Me.ClientId = 591 OrElse Me.ClientId = 857 Then


            Dim deadline As New DeadlineDates With {.ccMasterId = Me.CcMasterId, .clientId = Me.ClientId, .entCcMaster = Me.EntCcMaster}
            deadline.ShowDialog()
            effDateResult = deadline.effDates
            If effDateResult.success = False Then
                Exit Sub
            End If
        End If

        Dim wfgTitleSearchRequest As WebRequest = Nothing
        Dim documentIDList As List(Of Long) = New List(Of Long)
        Using waitCursor As New WaitCursor
            Try
                wfgTitleSearchRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/SubmitWFGOrder"))
                wfgTitleSearchRequest.Method = "POST"
                wfgTitleSearchRequest.Timeout = 60000
                wfgTitleSearchRequest.ContentType = "application/json"
                Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                        .MaxJsonLength = Integer.MaxValue
                    }

                ' productType is the AllValuesCombines text chosen in the agency handler. If no
                ' agency is selected, SelectedValue.ToString throws and the catch below reports it
                ' and skips the reset.
                Dim titleSearchRequest = New WFGTitleRequest With {
                        .AgencyID = Me.uxAgencyCodes.SelectedValue.ToString,
                        .AuthenticationToken = Me.AuthToken,
                        .CCMasterID = Me.CcMasterId,
                        .ClientID = Me.ClientId,
                        .ClientNo = Me.Args(0),
                        .emailId = Creds.userName,
                        .FileNo = Args(1).Trim,
                        .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString,
                        .productType = CStr(uxOrderTypesDropDown.SelectedValue),
                        .SpecificInst = uxInstructionsTextBox.Text.Trim
                        }

                ' Column 0 is the check flag, column 2 the file name and column 3 the stored
                ' document ID. Each processed row has its check cleared, so if a later step fails,
                ' those rows stay unchecked.
                For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If row.Cells(0).Value <> 0 Then
                        Dim documentId As Long = 0
                        If DocsInCloud Then
                            ' In cloud mode a row without an ID is uploaded once, and its new ID
                            ' is written back to column 3 so later submits reuse it.
                            If row.Cells(3).Value = 0 Then

                                documentId = UploadDocument(CStr(row.Cells(2).Value))
                                documentIDList.Add(documentId)
                                row.Cells(3).Value = documentId
                                row.Cells(0).Value = 0
                            Else
                                documentId = CLng(row.Cells(3).Value)
                                documentIDList.Add(documentId)
                                row.Cells(0).Value = 0
                            End If
                        Else

                            ' Outside cloud mode every checked row is uploaded on every submit,
                            ' whatever column 3 holds.
                            documentId = UploadDocument(CStr(row.Cells(2).Value))
                            documentIDList.Add(documentId)
                            row.Cells(3).Value = documentId
                            row.Cells(0).Value = 0
                        End If
                    End If
                Next

                ' IDs are listed in grid row order. An upload that failed contributes 0.
                titleSearchRequest.documentIDList = documentIDList


                ' The deadline fields are set only for the two clients that went through
                ' DeadlineDates; for all other clients they keep their defaults.
                If Me.ClientId = 591 OrElse Me.ClientId = 857 Then
                    titleSearchRequest.specialEffDate = effDateResult.specialEffDate
                    titleSearchRequest.escrowApplicable = effDateResult.escrowApplicable
                    titleSearchRequest.secondescrowApplicable = effDateResult.secondescrowApplicable
                    titleSearchRequest.escrowDeadlineDate = effDateResult.escrowDeadlineDate
                    titleSearchRequest.secondescrowDeadlineDate = effDateResult.secondescrowDeadlineDate
                    titleSearchRequest.loanCommitmentDeadline = effDateResult.loanCommitmentDeadline
                    titleSearchRequest.InspectionDeadline = effDateResult.InspectionDeadline
                End If
                Dim json As String = serializer.Serialize(titleSearchRequest)


                ' ContentLength must be the UTF-8 byte count, not the character count. For
                ' example, "é" is one character but two bytes.
                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
                wfgTitleSearchRequest.ContentLength = byteArray.Length
                Using dataStream As Stream = wfgTitleSearchRequest.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using

                Dim returnString = String.Empty
                Using reader As StreamReader = New StreamReader(wfgTitleSearchRequest.GetResponse().GetResponseStream())
                    Dim responseString As String = reader.ReadToEnd()

                    returnString = serializer.Deserialize(Of String)(responseString)
                End Using
                ' Any reply containing "Error" is treated as a failure message. Any other reply is
                ' taken as the new order's ID and stored in OrderID.
                If returnString.Contains("Error") Then
                    MessageBox.Show(returnString, "Error")
                Else

                    Dim critDal = New CritItemsDAL(Args(2), DbEngine)
                    Dim critItems As ccLink.CRITITEM = critDal.Initialize_Field_Values()
                    critItems.TYPE = "Title Search - " + Me.Partner
                    critItems.NAMEADDRX = Me.Partner
                    ' Only the date is kept, dropping the time, so ORDERDATE holds midnight of
                    ' today.
                    critItems.ORDERDATE = Now.Date
                    ' CDate parses the picker's text using the current culture settings.
                    critItems.CRITDATE = CDate(uxNeedByDatePicker.Text)
                    critItems.NOTES = uxInstructionsTextBox.Text.Trim
                    critItems.OrderID = returnString

                    ' AddRecord returns 0 on success; any other value is shown as an error code.
                    Dim result As Integer = critDal.AddRecord(critItems, Args(1).Trim)
                    If result <> 0 Then
                        MessageBox.Show("Error: " + result.ToString + " adding record to required items.")
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error")
                ' Leaving here skips the reset, so the instructions and order type stay for a
                ' retry.
                Exit Sub
            End Try

        End Using
        ' The form is reset once the submit completes without an exception.
        If uxOrderTypesDropDown.Items.Count > 0 Then
            uxOrderTypesDropDown.SelectedIndex = 0
        End If
        uxInstructionsTextBox.Text = String.Empty
        For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
        ' If a refresh is already running, it is not restarted, so the new order may only appear
        ' on the next refresh.
        If Not Me.TitleSearchDocsThread.IsBusy Then
            Me.TitleSearchDocsThread.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Fetches one order's status. Callers map StatusCode 1 to Created, 2 and 3 to In Process, and
    ''' 4 and 5 to Processed.
    ''' </summary>
    Private Function GetOrderStatus(transactionID As String) As WFGOrderStatusReturn
        Dim returnData As WFGOrderStatusReturn = Nothing

        Dim wfgTitleSearchRequest As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/GetWFGTitleSearchOrderStatus" & "?AuthenticationToken=" & Me.AuthToken & "&TransactionID=" & transactionID))
        wfgTitleSearchRequest.Method = "GET"
        ' The request times out after 60 seconds. This has no handler, so network and parse errors
        ' reach the caller; both callers catch them.
        wfgTitleSearchRequest.Timeout = 60000
        wfgTitleSearchRequest.ContentType = "application/json"
        Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                .MaxJsonLength = Integer.MaxValue
                }
        Using reader As StreamReader = New StreamReader(wfgTitleSearchRequest.GetResponse().GetResponseStream())
            Dim returnString As String = reader.ReadToEnd()

            returnData = serializer.Deserialize(Of WFGOrderStatusReturn)(returnString)
        End Using

        Return returnData
    End Function
    ''' <summary>
    ''' Unlike GetOrderStatus, this shows its own error message and returns Nothing. Its timeout of
    ''' Integer.MaxValue milliseconds is about 24.8 days.
    ''' </summary>
    Private Function GetOrderData(transactionID As String) As WFGOrderDataReturn
        Dim returnData As WFGOrderDataReturn = Nothing
        Try
            Dim wfgTitleSearchRequest As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/GetWFGTitleSearchOrderData" & "?AuthenticationToken=" & Me.AuthToken & "&TransactionID=" & transactionID))
            wfgTitleSearchRequest.Method = "GET"
            wfgTitleSearchRequest.Timeout = Integer.MaxValue
            wfgTitleSearchRequest.ContentType = "application/json"
            Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                .MaxJsonLength = Integer.MaxValue
                }
            Using reader As StreamReader = New StreamReader(wfgTitleSearchRequest.GetResponse().GetResponseStream())
                Dim returnString As String = reader.ReadToEnd()

                returnData = serializer.Deserialize(Of WFGOrderDataReturn)(returnString)
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' RunWorkerAsync throws InvalidOperationException on a busy worker, so clicks during a refresh
    ''' are ignored.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        If Not Me.TitleSearchDocsThread.IsBusy Then
            Me.TitleSearchDocsThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Shows the file type's icon next to document names, caching one icon per extension in
    ''' ImageList1.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim ext As String = Path.GetExtension(e.CellElement.Text)
            ' GetExtension returns "" for a name with no extension, which becomes the key "."; for
            ' "scan.pdf" the key is ".pdf".
            If ext.IndexOf(".") = -1 Then ext = "." & ext
            If Not ImageList1.Images.ContainsKey(ext) Then Me.ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
            e.CellElement.Image = ImageList1.Images(ext)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Grid cell elements are reused for other cells while scrolling, so the local image
            ' settings made for DocName cells are cleared for every other column.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
    ''' <summary>
    ''' Shows RadForm1 as a modal dialog to upload the file, then looks up the new document's ID by
    ''' the file name without its folder. Returns 0 if either step throws.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim documentId As Long = 0

        Try
            Using rad = New RadForm1()
                rad.creds = Creds
                rad.uploadDocumentFullName = docName
                rad.clientId = ClientId
                rad.ccMasterId = CcMasterId
                rad.ShowDialog()
            End Using

            documentId = APIFunctions.GetDocumentIdByName(Me.Args(0), Me.Args(1).Trim(), Path.GetFileName(docName), Me.Creds.userName, Me.Creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return documentId
    End Function
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Args(2) is joined directly with "Archive Documents\", so it must already end with a path
        ' separator.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, Args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(Args(1).Trim))
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The helper receives the current list and returns the list to bind, which replaces docs.
        Me.docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, Me.docs)

        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource first forces the grid to rebind even when the same list instance is
        ' assigned again.
        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = docs

        If docs.Count > 0 Then
            Me.uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(Me.uxAttachDocumentsGridView)
    End Sub
    ''' <summary>
    ''' Starts the credential editor from the current partner login and keeps whatever login it
    ''' returns.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        Dim Credential As New Models.Credentials.StoredCredentialResponse
        Credential.Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = WFGUserId, .CollabPassword = WFGUserPassword}
        Credential = HelperFunctions.ChangeCollaborationCredentials(ClientId, Creds, Credential, "WFGTitleSearch")
        WFGUserId = Credential.Credential.CollabUserName
        WFGUserPassword = Credential.Credential.CollabPassword
        uxPartnerLogin.Text = Credential.Credential.CollabUserName
    End Sub
    ''' <summary>
    ''' Checks the order's status live on each click and writes the mapped status back to the
    ''' server. Only processed orders (codes 4 and 5) open WFGDifferences; codes outside 1 to 5 do
    ''' nothing.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Try
            Dim status = GetOrderStatus(e.Row.Cells("OrderID").Value)
            Select Case status.StatusCode
                Case 1
                    UpdateWfgOrderStatus("Created", e.Row.Cells("OrderID").Value)
                    MessageBox.Show("This order has not been processed yet.")
                Case 2, 3
                    UpdateWfgOrderStatus("In Process", e.Row.Cells("OrderID").Value)
                    MessageBox.Show("This order has not been processed yet.")
                Case 4, 5
                    UpdateWfgOrderStatus("Processed", e.Row.Cells("OrderID").Value)
                    Dim responseCredential As New Models.Credentials.StoredCredentialResponse
                    responseCredential.Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = WFGUserId, .CollabPassword = WFGUserPassword}
                    Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                    .MaxJsonLength = Integer.MaxValue
                    }
                    Dim orderData As WFGOrderDataReturn = Me.GetOrderData(e.Row.Cells("OrderID").Value)
                    If orderData.isError Then
                        MsgBox("Error getting order Data: " & orderData.resultData, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    Else
                        Using dif As New WFGDifferences

                            dif.args = Args
                            ' resultData holds JSON text, which is parsed again into WFGData.
                            dif.responses = serializer.Deserialize(Of WFGData)(orderData.resultData)
                            Dim critDal = New CritItemsDAL(Args(2), DbEngine)
                            ' The required item is matched by the WFG transaction ID, and its
                            ' received date is set to the current time as text before the dialog
                            ' opens.
                            critDal.UpdateRecordReceivedDate(dif.responses.Data.WFGTransactionID, CStr(Now), Args(1).Trim)
                            dif.dbEngine = DbEngine
                            dif.docsInCloud = DocsInCloud
                            dif.creds = Creds
                            dif.credsCollab = responseCredential
                            dif.ccMasterId = CcMasterId
                            dif.clientId = ClientId
                            dif.ShowDialog()
                        End Using
                    End If


            End Select
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            MessageBox.Show(ex.Message, "Error")
        End Try
    End Sub

    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
    End Sub
    ''' <summary>
    ''' Sends the status text without the authentication token. The reply text is converted to
    ''' Boolean by implicit conversion, and a reply that won't convert ends in the catch, which
    ''' returns False.
    ''' </summary>
    Function UpdateWfgOrderStatus(status As String, orderId As String) As Boolean
        Dim success As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("title/WFG/UpdateWFGOrderStatus?clientId=" & ClientId.ToString & "&orderID=" & orderId & "&OrderStatus=" & status))
            request.Method = "GET"
            request.Timeout = 60000

            request.ContentType = "application/json"

            ' Get the response.
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                success = reader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at UpdateWFGOrderStatus")
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Runs on the worker thread and touches no controls. One list request is followed by one
    ''' status request per order, made in sequence, so n orders cost n + 1 calls.
    ''' </summary>
    Private Sub TitleSearchDocsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles TitleSearchDocsThread.DoWork
        Try
            Dim request As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim getDocu As New TitleSearchGetDocumentsRequest
            getDocu.ClientNo = Args(0)
            getDocu.FileNo = Args(1).Trim
            getDocu.TitleSearchPartner = "WFGTitleSearch"
            getDocu.EmailID = Creds.userName

            Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                    .MaxJsonLength = Integer.MaxValue
                }
            Dim json As String = serializer.Serialize(getDocu)

            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
            request.ContentLength = byteArray.Length
            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            titleSearchDocs = New List(Of ccLink.TitleSearch)
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseString As String = reader.ReadToEnd()

                titleSearchDocs = serializer.Deserialize(Of List(Of ccLink.TitleSearch))(responseString)

            End Using

            For Each doc As ccLink.TitleSearch In titleSearchDocs
                Dim statusReturn = GetOrderStatus(doc.OrderID)
                ' A code outside 1 to 5 leaves OrderStatus as returned, but OrderNumber is updated
                ' for every order.
                Select Case statusReturn.StatusCode
                    Case 1
                        doc.OrderStatus = "Created"
                    Case 2, 3
                        doc.OrderStatus = "In Process"
                    Case 4, 5
                        doc.OrderStatus = "Processed"
                End Select
                doc.OrderNumber = statusReturn.WFGFileNumber
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            ' Rethrowing hands the exception to RunWorkerCompleted through e.Error.
            Throw
        End Try
    End Sub

    Private Sub TitleSearchDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TitleSearchDocsThread.RunWorkerCompleted
        ' On error the grid keeps its previous data.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Error")
            Exit Sub
        End If
        Me.uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
        ' titleSearchDocs is a new list after each run, so assigning it rebinds the grid without
        ' first clearing DataSource.
        Me.uxTitleSearchDocumentsGridView.DataSource = titleSearchDocs

        If titleSearchDocs.Count > 0 Then
            Me.uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(Me.uxTitleSearchDocumentsGridView)
    End Sub

    Private Sub SavedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles SavedDocumentsThread.DoWork
        ' Runs on the worker thread. The grid is bound to the new list only in the completion
        ' handler.
        docs = HelperFunctions.GetSavedDocuments(Me.ClientId, Me.CcMasterId, Args(2), Args(1).Trim, Me.DocsInCloud, Nothing)
    End Sub

    Private Sub SavedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SavedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate group the sort change and the rebind into one layout update.
        Me.uxAttachDocumentsGridView.TableElement.BeginUpdate()
        Me.uxAttachDocumentsGridView.SortDescriptors.Clear()
        Me.uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        Me.uxAttachDocumentsGridView.EnableSorting = True

        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = docs
        If docs.Count > 0 Then
            Me.uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        Me.uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(Me.uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Gives each item the dropdown's font, to match the list font set in Shown.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub
    ''' <summary>
    ''' Opens WFGDifferences from a local XML file instead of a server response. The raw XML is
    ''' passed in, and responses is left as Nothing.
    ''' </summary>
    Private Sub uxClassicImport_Click(sender As Object, e As EventArgs) Handles uxClassicImport.Click
        Using openFileDialog As New System.Windows.Forms.OpenFileDialog
            openFileDialog.AddExtension = True
            openFileDialog.CheckFileExists = True
            openFileDialog.CheckPathExists = True
            openFileDialog.Title = "Select Import File"
            openFileDialog.Filter = "xml files (*.xml)|*.xml"
            openFileDialog.FilterIndex = 0
            openFileDialog.Multiselect = False
            If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim xmlDoc As New XmlDocument
                ' External references such as DTDs in the chosen file are not fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(openFileDialog.FileName)

                Dim responseCredential As New Models.Credentials.StoredCredentialResponse
                responseCredential.Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = WFGUserId, .CollabPassword = WFGUserPassword}
                Using dif As New WFGDifferences With {
                    .args = Me.Args,
                    .responses = Nothing,
                    .theXml = xmlDoc.InnerXml,
                    .dbEngine = Me.DbEngine,
                    .docsInCloud = Me.DocsInCloud,
                    .creds = Me.Creds,
                    .credsCollab = responseCredential,
                    .ccMasterId = Me.CcMasterId,
                    .clientId = Me.ClientId
                    }

                    dif.ShowDialog()
                End Using

            End If
        End Using
    End Sub

    Private Sub uxClassicExport_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub uxTitleSearchDocumentsGridView_Click(sender As Object, e As EventArgs) Handles uxTitleSearchDocumentsGridView.Click
    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        System.Diagnostics.Process.Start("http://webinar.example/tutorial.html")
    End Sub
    ''' <summary>
    ''' Closing is blocked while either worker runs, so their completion handlers never run against
    ''' a closed form.
    ''' </summary>
    Private Sub WFGTitleSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If TitleSearchDocsThread.IsBusy OrElse SavedDocumentsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Loads product types for the selected agency and the stored FIPS code, then fills the
    ''' order-type dropdown with unique display names.
    ''' </summary>
    Private Sub uxAgencyCodes_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxAgencyCodes.SelectedIndexChanged
        If uxAgencyCodes.SelectedItem IsNot Nothing Then
            Dim request As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/WFG/GetTransactionAndProductTypes" & "?AgencyID=" & Me.uxAgencyCodes.SelectedValue.ToString & "&fipsCode=" & Me.fipsCode & "&AuthenticationToken=" & Me.AuthToken & "&ccmasterid=" & CcMasterId & "&clientid=" & ClientId))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                                 .MaxJsonLength = Integer.MaxValue
                                 }
            Dim productTypes As New List(Of TransactionProductClass)
            Try
                Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                    Dim responseString As String = reader.ReadToEnd()

                    productTypes = serializer.Deserialize(Of List(Of TransactionProductClass))(responseString)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error")
                Exit Sub
            End Try
            If productTypes Is Nothing OrElse productTypes.Count = 0 Then
                MessageBox.Show("Could not load Products.")
                Exit Sub
            End If
            For Each pt As TransactionProductClass In productTypes
                ' Each name becomes "product - property type - transaction type"; for example
                ' Full, Residential and Purchase give "Full - Residential - Purchase".
                pt.ProductTypeName = pt.ProductTypeName & " - " & pt.PropertyType & " - " & pt.TransactionTypeName

            Next

            ' Keys are the display names, kept in sorted order. For duplicate names, the first one
            ' in the stable OrderBy keeps its AllValuesCombines value, and later ones are skipped.
            Dim productNames As SortedDictionary(Of String, String) = New SortedDictionary(Of String, String)
            For Each tt As TransactionProductClass In productTypes.OrderBy(Function(pt) pt.ProductTypeName).ToList
                If Not productNames.ContainsKey(tt.ProductTypeName) Then
                    productNames.Add(tt.ProductTypeName, tt.AllValuesCombines)
                End If
            Next
            ' Binding a dictionary yields KeyValuePair items, so Key is shown and Value is sent as
            ' productType on submit.
            uxOrderTypesDropDown.DisplayMember = "Key"
            uxOrderTypesDropDown.ValueMember = "Value"
            uxOrderTypesDropDown.DataSource = productNames

        End If
    End Sub
#Region "Subclasses"
    ''' <summary>
    ''' One agency from GetAgencyCodes. AgencyName is shown, and AgencyId is used for product
    ''' lookups and sent as AgencyID.
    ''' </summary>
    <DataContract> Private Class AgencyCode
        <DataMember>
        Public Property StateName As String

        <DataMember>
        Public Property AgencyId As String

        <DataMember>
        Public Property AgencyName As String
    End Class
#End Region

End Class
