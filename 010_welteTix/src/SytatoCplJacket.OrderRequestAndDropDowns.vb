' Loads and shows the CPL or jacket order list, formats the documents grid, issues CPLs,
' commitments and other jackets, and fills the order-entry drop-downs from agency metadata.
' Choosing an agency fetches its metadata into the shared metadata field, which supplies branches,
' property types, locations, covered parties, jacket types and successor language. The covered
' party then decides which extra selections are enabled. The issue click builds a request from all
' of these, records the result through TelteNexClient, and restarts both background workers to
' refresh the grids. The orders field is written in the worker's DoWork and read only in its
' RunWorkerCompleted, so binding always waits for the load to finish.
Imports System.Windows.Forms.MonthCalendar
Imports System.Threading
Imports System.Web.Script.Serialization
Imports System.IO

Partial Public Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs on the worker thread and only fills the shared orders field; no grid is touched here,
    ''' because the completed handler does the binding on the UI thread. The radio button picks
    ''' whether CPL rows or jacket rows are fetched.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketsOrdersThread.DoWork
        Using lwProxy As New ccLink.TelteNexClient
            'For CPL
            If uxCPLRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                'app already filters the jacket but CPL's should be listed on it orders list as a jacket
                orders = lwProxy.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
                'For Jacket
            Else
                'app already filters the jacket but CPL's should be listed on it orders list as a jacket
                orders = lwProxy.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList()
                ' The Where is lazy and runs in the For Each; it renames the matching rows inside
                ' orders itself, so the grid shows "Jacket" just as the documents grid's doctype
                ' formatting does.
                Dim matchList = orders.Where(Function(w) w.CPLorJacket = "PolicyJacket")
                For Each item In matchList
                    item.CPLorJacket = "Jacket"
                Next
            End If

        End Using
    End Sub

    ''' <summary>
    ''' On a failed load the wait bar is hidden, the message is shown, and the grid keeps whatever
    ''' it was bound to before.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketsOrdersThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ordersWaitingBar.Visible = False
            ordersWaitingBar.StopWaiting()
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        'rebind the grid with the data
        uxOrdersGridView.TableElement.BeginUpdate()
        ' Clearing before adding keeps exactly one sort, newest CreatedDateTime first, however
        ' many times the grid is reloaded.
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        ' Rows marked "Revised" are hidden, because a revision marks the CPL it replaces that way;
        ' for example 3 loaded orders with one revised bind as 2 rows.
        Dim data As List(Of ccLink.tblCPLJacket) = orders.Where(Function(i) i.status <> "Revised").ToList
        uxOrdersGridView.DataSource = data
        ' ChildRows(0) exists only when rows were bound, so the first (newest, after the sort) row
        ' is made current only then.
        If data.Count > 0 Then
            uxOrdersGridView.ChildRows(0).IsCurrent = True
        End If
        ' EndUpdate comes before the resize so column widths are measured against the new rows.
        uxOrdersGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxOrdersGridView)
        ordersWaitingBar.Visible = False
        ordersWaitingBar.StopWaiting()
    End Sub

    ''' <summary>
    ''' Cell elements are reused as the grid scrolls, so whatever one column sets on a cell must be
    ''' undone for the others; the Case Else branch does that.
    ''' </summary>
    Private Sub uxDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocumentsGridView.CellFormatting
        Select Case e.Column.Name.ToLower
            Case "size"
                ' Header cells keep their caption; only data cells are reformatted.
                If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement Then

                Else
                    ' A size of 0 shows blank; other sizes get group separators, e.g. 1234567
                    ' shows as "1,234,567" under an en-US culture.
                    Dim k As Long = CLng(e.CellElement.Value)
                    If k = 0 Then
                        CType(e.CellElement, Telerik.WinControls.RadItem).Text = String.Empty
                    Else
                        CType(e.CellElement, Telerik.WinControls.RadItem).Text = k.ToString("N0")
                    End If
                End If
            Case "documentname"
                ' Icons are cached in ImageList1 by extension, so each extension's system icon is
                ' loaded once; "report.pdf" gives ".pdf".
                Dim ext As String = Path.GetExtension(CType(e.CellElement, Telerik.WinControls.RadItem).Text)
                ' A name with no extension gives an empty string, so the key becomes "." and still
                ' has the leading dot the cache uses.
                If ext.IndexOf(".") = -1 Then ext = "." + ext
                If ImageList1.Images.ContainsKey(ext) = False Then
                    ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
                End If
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
            Case "doctype"
                If CType(e.CellElement, Telerik.WinControls.RadItem).Text = "PolicyJacket" Then
                    CType(e.CellElement, Telerik.WinControls.RadItem).Text = "Jacket"
                End If
            Case Else
                ' Clears the icon, alignment, text-image relation and enabled values set locally
                ' on this element, so a recycled cell that last showed a document name loses its
                ' icon.
                CType(e.CellElement, Telerik.WinControls.RadObject).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.RadObject).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.RadObject).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.RadObject).ResetValue(Telerik.WinControls.RadElement.EnabledProperty, Telerik.WinControls.ValueResetFlags.Local)
        End Select
        ' The match is on the exact type, not subclasses. A command button that has an image loses
        ' its fill and border, so only the image shows.
        If CType(e.CellElement, Object).GetType Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cbtn As Telerik.WinControls.UI.GridCommandCellElement = CType(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If cbtn IsNot Nothing Then
                Dim cbi As Telerik.WinControls.UI.RadButtonItem = CType(CType(e.CellElement, Telerik.WinControls.RadElement).Children(0), Telerik.WinControls.UI.RadButtonElement)
                If cbi.Image IsNot Nothing Then
                    cbtn.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cbtn.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' There are three paths: CPL through the API, Commitment through a direct HTTP post, and other
    ''' jacket types through the SytatoJacket dialog. The grids refresh afterwards unless a path
    ''' exits early.
    ''' </summary>
    Private Sub uxGetCplJacket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxGetCplJacket.Click

        ' Every path needs an agency, so the placeholder entry counts as no choice.
        If uxCplAgencyDropDown.SelectedItem Is Nothing OrElse (uxCplAgencyDropDown.SelectedItem.Text = "-- Please Select --") Then
            MessageBox.Show("Please select the agency.")
            Exit Sub
        End If


        ' CPL path: the request goes through CallBrariZaAPI and the document comes back in the
        ' response.
        If uxCPLRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            'under writer values 
            Dim selectedCP As SytatoAccessIntegrationNewCoveredParties = DirectCast(uxCplCoveredParty.SelectedItem.DataBoundItem, SytatoAccessIntegrationNewCoveredParties)
            ' productActionStr is "Revise" whenever revising is set; the attorney, second agency
            ' and settlement values are the ones chosen in the pick dialogs, or Nothing.
            Dim cplStr As New sytatoCPLRequest With
                {
                .CCMasterID = Me.ccMasterId,
                .ClientID = Me.clientId,
                .coveredPartyStr = uxCplCoveredParty.SelectedItem.Text,
                .AgencyID = uxCplAgencyDropDown.SelectedValue,
                .Agencyname = uxCplAgencyDropDown.Text,
                .Location = uxCplLocations.Text,
                .cplFormStr = uxCPLForm.Text,
                .emailAddress = creds.userName,
                .productActionStr = If(revising Is Nothing, "Issue", "Revise"),
                .propertyTypeStr = uxCplPropertyTypes.Text,
                .useCPlAddress = uxUseCplName.Checked,
                .Branch = uxCplBranch.Text,
                .sytatoAppAttorney = selApprovedAttorney,
                .sytatoSecAgency = selSecondAgency,
                .sytatoSettCompany = selSettlementCompany
                }
            ' A revision names the CPL it revises (its order id, number and row).
            If revising IsNot Nothing Then cplStr.cplOrderID = revising.PolicyNumber : cplStr.orderID = revising.PolicyNumber : cplStr.orderNumber = revising.PolicyId : cplStr.cpljacketID = revising.Id
            'print attorney
            If selectedCP.PrintAttorney = "IsAllowed" Then
                ' PrintAttorneyOnly is True only when this covered party's flag is exactly
                ' "IsAllowed" and the box is ticked; every other case sends False.
                If uxPrintAttorney.Checked Then
                    cplStr.PrintAttorneyOnly = True
                Else
                    cplStr.PrintAttorneyOnly = False
                End If
            Else
                cplStr.PrintAttorneyOnly = False
            End If

            ' The request is serialized with Newtonsoft, posted, and the reply deserialized. A
            ' refusal shows errorMessage and records nothing, but the grids are still refreshed
            ' below.
            Dim cplRes As SytatoAccessIntegrationNewCPLResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SytatoAccessIntegrationNewCPLResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Sytato/CPLJacket/CPLIssueOrRevise", Newtonsoft.Json.JsonConvert.SerializeObject(cplStr)))
            If cplRes.success Then
                Dim docId As Long = 0
                ' The document is uploaded first so its id can be stored on the new order row;
                ' FileName "abc" with FileType "pdf" uploads as "abc.pdf".
                docId = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, cplRes.FileName + "." + cplRes.FileType, "CPL", cplRes.bytesReturned, docsInCloud)
                Dim targetJacket As ccLink.tblCPLJacket

                Using lwProxy As New ccLink.TelteNexClient
                    ' After the new row is inserted, a revision marks the older row "Revised",
                    ' which takes it out of the orders grid.
                    lwProxy.insertIntoTblCPLJacketWithRequestResponse("CPL", ccMasterId, clientId, docId, partner, creds.userName, cplRes.orderID, uxCplCoveredParty.SelectedItem.Text, cplRes.orderNumber, cplRes.xml, "", "", "")
                    If revising IsNot Nothing Then lwProxy.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, revising.Id, "Revised")

                    ' The insert returns no row id, so the new row is taken as the CPL row with
                    ' the highest Id for this file.
                    Dim matchList = lwProxy.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList()
                    targetJacket = (matchList.Where(Function(i) i.CPLorJacket = "CPL").OrderByDescending(Function(i) i.Id)).FirstOrDefault()
                End Using
                If targetJacket IsNot Nothing Then
                    ' The sent request JSON is stored against that row with its Issue or Revise
                    ' type; if no row is found, nothing is stored.
                    Dim paramGroup = New With {.cplJacktID = targetJacket.Id, .emailAddress = creds.userName, .requestData = Newtonsoft.Json.JsonConvert.SerializeObject(cplStr), .OrderType = cplStr.productActionStr}
                    APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "CPLJacket/AddRequestData", Newtonsoft.Json.JsonConvert.SerializeObject(paramGroup))
                End If
            Else
                MsgBox("Error Issuing CPL - " & cplRes.errorMessage, MsgBoxStyle.Critical, Text)
            End If

        ElseIf uxJType.SelectedValue = "Commitment" Then
            'For Commitment

            If entProperty.PROPCOUNTY = String.Empty Then
                MessageBox.Show("Property County is required to order a commitment.")
                Exit Sub
            End If

            ' Commitment path: a raw WebRequest with a 60000 ms (60 second) timeout and
            ' JavaScriptSerializer, instead of CallBrariZaAPI.
            Dim httpReq As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Sytato/CPLJacket/JacketIssueOrRevise"))
            httpReq.Method = "POST"
            httpReq.Timeout = 60000
            httpReq.ContentType = "application/json"
            ' A commitment is always issued, never revised, and has no covered party.
            Dim jacketStr As New sytatoJacketRequest With {
                .AgencyID = uxCplAgencyDropDown.SelectedValue,
                .Agencyname = uxCplAgencyDropDown.Text,
                .Branch = uxCplBranch.Text,
                .CCMasterID = Me.ccMasterId,
                .ClientID = Me.clientId,
                .coveredPartyStr = String.Empty,
                .emailAddress = creds.userName,
                .jacketFormName = uxJType.SelectedValue,
                .productActionStr = "Issue",
                .Location = uxCplLocations.Text,
                .lenderSuccessorLanguage = uxSuccessorTextBox.Text,
                .cplFormStr = uxFormSelection.Text,
                .liabilityamount = uxLiabilityAmount.Value
            }
            ' A municipal code is sent only while its drop-down is shown; otherwise the property
            ' stays Nothing.
            If uxMunicipalCodesDropdown.Visible = True Then
                jacketStr.municipalCode = uxMunicipalCodesDropdown.Text.Trim()
            End If


            ' The owner record is read again here; its COVERAGE replaces the amount taken from
            ' uxLiabilityAmount, and a missing coverage sends 0.
            entTiOwner = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))

            If entTiOwner.COVERAGE.HasValue Then
                jacketStr.liabilityamount = entTiOwner.COVERAGE.Value
            Else
                jacketStr.liabilityamount = 0
            End If
            ' Creating and clearing both lists makes them serialize as empty arrays rather than
            ' null.
            If jacketStr.endorsementsList Is Nothing Then jacketStr.endorsementsList = New List(Of EndorsementData)
            jacketStr.endorsementsList.Clear()
            If jacketStr.questionAnswerList Is Nothing Then jacketStr.questionAnswerList = New List(Of questionAnswer)
            jacketStr.questionAnswerList.Clear()
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            ' Raised from the serializer's default limit of 2,097,152 characters, since the reply
            ' carries the document content as a string.
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonString As String = serializer.Serialize(jacketStr)
            Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonString)
            ' ContentLength must be the UTF-8 byte count, not the string length; "é" is one
            ' character but two bytes.
            httpReq.ContentLength = data.Length

            ' The body is written and the stream closed before GetResponse is called.
            Using stream = httpReq.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using


            Dim jacketRes As SytatoAccessIntegrationNewJacketResponse = Nothing


            ' GetResponse throws a WebException on an error status or a timeout, which is shown
            ' like a refused order; only successful responses reach the success check.
            Try
                Using sr As StreamReader = New StreamReader(httpReq.GetResponse().GetResponseStream())
                    Dim result = sr.ReadToEnd()
                    jacketRes = serializer.Deserialize(Of SytatoAccessIntegrationNewJacketResponse)(result)
                    ' A reply with success False shows its message and leaves without a grid
                    ' refresh.
                    If jacketRes.success = False Then
                        MsgBox(jacketRes.errorMessage, MsgBoxStyle.Critical, Text)
                        Exit Sub
                    End If
                End Using
            Catch ex As System.Net.WebException
                MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
                Exit Sub
            End Try

            ' The document is uploaded and the order recorded only when the reply has document
            ' content; otherwise only the grids refresh.
            If jacketRes.bytesReturned <> String.Empty Then

                Dim docId As Long = 0
                ' Prefixed and lowercased, e.g. FileName "123" with FileType "PDF" uploads as
                ' "Jacket_123.pdf".
                docId = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "Jacket_" + jacketRes.FileName + "." + jacketRes.FileType.ToLower, "PolicyJacket", jacketRes.bytesReturned, docsInCloud)

                Using lwProxy As New ccLink.TelteNexClient
                End Using

                Dim targetJacket As ccLink.tblCPLJacket
                Using closWS As New ccLink.TelteNexClient
                    ' The row is stored as "PolicyJacket" under a fixed partner string, and read
                    ' back below with the same string so the lookup finds it.
                    closWS.insertIntoTblCPLJacketWithRequestResponse("PolicyJacket", ccMasterId, clientId, docId, "SytatoCPLJacket", creds.userName, jacketRes.policyNumber, uxJType.SelectedValue, jacketRes.orderNumber, jacketRes.xml, "", "", "")

                    Dim matchList = closWS.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, "SytatoCPLJacket").ToList()
                    ' Same newest-Id lookup as the CPL path, among "PolicyJacket" rows.
                    targetJacket = (matchList.Where(Function(i) i.CPLorJacket = "PolicyJacket").OrderByDescending(Function(i) i.Id)).FirstOrDefault()
                End Using
                If targetJacket IsNot Nothing Then
                    Dim paramGroup = New With {.cplJacktID = targetJacket.Id, .emailAddress = creds.userName, .requestData = Newtonsoft.Json.JsonConvert.SerializeObject(jacketStr), .OrderType = "Issue"}
                    APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "CPLJacket/AddRequestData", Newtonsoft.Json.JsonConvert.SerializeObject(paramGroup))
                End If
            End If
        Else


            'Sytato requirements for jacket are made on the form 

            If entProperty.PROPCOUNTY = String.Empty Then
                MessageBox.Show("Property County is required to order a jacket.")
                Exit Sub
            End If
            ' Other jacket types are ordered inside the SytatoJacket dialog, which gets this
            ' form's session, credentials and choices. ShowDialog blocks until it closes, and the
            ' grids refresh afterwards whatever the dialog did.
            Dim sJacket As New SytatoJacket()
            sJacket.ccMasterId = Me.ccMasterId
            sJacket.clientId = Me.clientId
            sJacket.creds = Me.creds
            sJacket.credsCollab = Me.credsCollab
            sJacket.docsInCloud = Me.docsInCloud

            sJacket.agencyId = uxCplAgencyDropDown.SelectedValue
            sJacket.agencyName = uxCplAgencyDropDown.Text
            sJacket.jacketType = uxJType.SelectedValue
            sJacket.location1 = uxCplLocations.Text
            sJacket.branch = uxCplBranch.Text
            sJacket.sucessorLanguage = uxSuccessorTextBox.Text
            sJacket.dbEngine = dbEngine
            sJacket.args = args
            sJacket.ShowDialog()
            sJacket.Dispose()

        End If


        ' RunWorkerAsync on a busy BackgroundWorker throws InvalidOperationException, so a worker
        ' already running is left alone rather than started again.
        If Not _cplJacketsOrdersThread.IsBusy = True Then
            ordersWaitingBar.Visible = True
            ordersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If

        ' The documents worker is guarded the same way and shows its own wait bar.
        If Not _cplJacketDocumentsThread.IsBusy = True Then
            documentsWaitingBar.Visible = True
            documentsWaitingBar.StartWaiting()
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' The width is worked out on the first popup only; once _widestLocation is nonzero, later
    ''' opens skip it. A result of 0 makes the next open compute it again.
    ''' </summary>
    Private Sub uxCplLocations_PopupOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCplLocations.PopupOpened
        If _widestLocation = 0 Then
            _widestLocation = HelperFunctions.ResizeDropDownWindow(uxCplLocations)
        End If
    End Sub

    ''' <summary>
    ''' A selected value of "-1" fetches nothing and leaves the previous agency's lists in place.
    ''' The user name and agency id are escaped in the query, while the numeric ids are appended as
    ''' they are.
    ''' </summary>
    Private Sub uxCplAgencyDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCplAgencyDropDown.SelectedIndexChanged
        If uxCplAgencyDropDown.SelectedItem Is Nothing Then Exit Sub
        If uxCplAgencyDropDown.SelectedValue <> "-1" Then
            metadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of sytatoMetaDataResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Sytato/CPLJacket/GetAllMetadataByAgencyID?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + clientId.ToString() + "&CCMasterID=" & ccMasterId & "&agencyID=" & Uri.EscapeDataString(CStr(uxCplAgencyDropDown.SelectedValue)), ""))
            If metadata.success Then
                ' Only the first agency entry in the metadata is used.
                If metadata.lAgency IsNot Nothing AndAlso metadata.lAgency.Count > 0 Then
                    uxCplBranch.DataSource = metadata.lAgency(0).lBranches
                    uxCplPropertyTypes.DataSource = metadata.lAgency(0).lPropertyTypes
                    ' Picks a property type from the file's type: "Residential 1-4" picks
                    ' residential, "Commercial" picks commercial, "Non-residential" (contains but
                    ' does not start with residential) picks commercial, and anything else, e.g.
                    ' "Vacant Land", falls back to residential.
                    Dim _propType = entProperty.PROPTYPE.ToLower
                    If _propType.StartsWith("residential") Then
                        For Each j As Telerik.WinControls.UI.RadListDataItem In uxCplPropertyTypes.Items
                            If j.Text.ToLower.StartsWith("residential") Then
                                j.Selected = True
                                Exit For
                            End If
                        Next
                    ElseIf _propType.StartsWith("commercial") OrElse (Not _propType.StartsWith("residential") AndAlso _propType.Contains("residential")) Then
                        For Each j As Telerik.WinControls.UI.RadListDataItem In uxCplPropertyTypes.Items
                            If j.Text.ToLower.StartsWith("commercial") Then
                                j.Selected = True
                                Exit For
                            End If
                        Next
                    Else
                        For Each j As Telerik.WinControls.UI.RadListDataItem In uxCplPropertyTypes.Items
                            If j.Text.ToLower.StartsWith("residential") Then
                                j.Selected = True
                                Exit For
                            End If
                        Next
                    End If
                    uxCplLocations.DataSource = metadata.lAgency(0).lLocations
                    ' Covered parties show and use CoveredPartyType; setting Text to "Lender"
                    ' selects that entry when the list has one.
                    uxCplCoveredParty.DisplayMember = "CoveredPartyType"
                    uxCplCoveredParty.ValueMember = "CoveredPartyType"
                    uxCplCoveredParty.DataSource = metadata.lAgency(0).lProductsCPLCoveredParties
                    uxCplCoveredParty.Text = "Lender"
                    ' Both fill their lists from the agency just loaded, so they must run after
                    ' metadata is set.
                    GetJacketTypes()
                    GetSuccessorLanguage()

                Else
                    MsgBox("No metadata found for the selected agency", MsgBoxStyle.Critical, Me.Text)
                End If
            Else
                ' On failure the message is shown and the drop-downs keep the previous agency's
                ' values.
                MsgBox(metadata.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' All three groups are disabled first and re-enabled per flag, so switching covered party
    ''' never keeps another party's permissions. The flags are compared case-insensitively here.
    ''' </summary>
    Private Sub uxCplCoveredParty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCplCoveredParty.SelectedIndexChanged
        rgApprovedAtty.Enabled = False
        rgsecondAgency.Enabled = False
        rgSettlementCompany.Enabled = False
        If uxCplCoveredParty.SelectedItem IsNot Nothing Then
            Dim selectedCP As SytatoAccessIntegrationNewCoveredParties = DirectCast(uxCplCoveredParty.SelectedItem.DataBoundItem, SytatoAccessIntegrationNewCoveredParties)
            uxCPLForm.DataSource = selectedCP.CPLForms
            ' uxPrintAttorney is only ever made visible here; the click handler still checks the
            ' party's flag before sending it.
            If selectedCP.PrintAttorney.ToLower = "isallowed" Then
                uxPrintAttorney.Visible = True
            End If
            If selectedCP.ApprovedAttorney.ToLower = "isallowed" Then
                rgApprovedAtty.Enabled = True
            End If
            If selectedCP.SecondaryAgency.ToLower = "isallowed" Then
                rgsecondAgency.Enabled = True
            End If

            If selectedCP.SettlementCompany.ToLower = "isallowed" Then
                rgSettlementCompany.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog gets the property state as initials and, when the agency metadata has entries,
    ''' the first agency's attorney as its favourite.
    ''' </summary>
    Private Sub uxApprovedAttyselect_Click(sender As Object, e As EventArgs) Handles uxApprovedAttyselect.Click
        Dim form = New SytatoApprovedAtty()
        form.ccMasterID = Me.ccMasterId
        form.creds = Me.creds
        form.ClientID = Me.clientId
        form.propState = StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)
        If metadata.lAgency IsNot Nothing AndAlso metadata.lAgency.Count > 0 Then
            form.FavAtty = metadata.lAgency(0).appAttorney
        End If

        form.form = SytatoApprovedAtty.FormType.ApprovedAttorney

        form.ShowDialog()
        ' SelAtty is read after the dialog closes but before Dispose. Nothing means no choice: the
        ' label clears and the clear button hides.
        selApprovedAttorney = form.SelAtty
        form.Dispose()
        form = Nothing
        If selApprovedAttorney IsNot Nothing Then
            Dim vendor As New System.Text.StringBuilder
            ' The label text uses Telerik's HTML-like markup for size, font and bold.
            vendor.Append("<html><size=10><font=segoe UI><b>Name:</b>").Append(selApprovedAttorney.ApprovedAttorneyName)
            vendor.Append("<br><b>Individual Attorney:</b>").Append(selApprovedAttorney.IndividualAttorneyName)
            vendor.Append("<br><b>Location:</b><br>").Append(selApprovedAttorney.AddressLine1).Append("<br>").Append(selApprovedAttorney.City).Append(" ")
            vendor.Append(selApprovedAttorney.State).Append(" ").Append(selApprovedAttorney.Zip).Append("</html>")
            lblApprovedAttorney.Text = vendor.ToString
            btnClearApprovedAtty.Visible = True
        Else
            lblApprovedAttorney.Text = String.Empty
            btnClearApprovedAtty.Visible = False
            uxApprovedAttyselect.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The jacket types offered are the jacket form names of the selected agency's metadata.
    ''' </summary>
    Private Sub GetJacketTypes()
        ' Reads lAgency(0) without a check; the agency handler calls this only after confirming
        ' the list has entries.
        uxJType.DataSource = metadata.lAgency(0).lProductsJacketFormNames
    End Sub

    ''' <summary>
    ''' Fills the successor language choices for the selected agency. On a failed request the list
    ''' is left empty and the message is shown; the text box keeps the file's own clause.
    ''' </summary>
    Private Sub GetSuccessorLanguage()
        ' Built like the metadata request. The list is emptied first so a failed request does not
        ' leave the last agency's choices.
        Dim successors = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SuccessorLanguageListMetaDataResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Sytato/CPLJacket/GetSuccessorLanguageList?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + clientId.ToString() + "&CCMasterID=" & ccMasterId & "&agencyID=" & Uri.EscapeDataString(CStr(uxCplAgencyDropDown.SelectedValue)), ""))
        uxSuccessorDropDown.DataSource = Nothing
        ' If deserialization yields Nothing, the list stays empty and no message is shown.
        If successors IsNot Nothing AndAlso successors.success Then
            uxSuccessorDropDown.DisplayMember = "Text"
            uxSuccessorDropDown.ValueMember = "Text"
            uxSuccessorDropDown.DataSource = successors.lSuccessorLanguageList
        ElseIf successors IsNot Nothing Then
            MsgBox(successors.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The chosen successor language replaces the text sent with the jacket.
    ''' </summary>
    Private Sub uxSelectSuccessor_Click(sender As Object, e As EventArgs) Handles uxSelectSuccessor.Click
        ' Copies the choice only when an item is selected, so otherwise the box keeps what was
        ' typed.
        If uxSuccessorDropDown.SelectedItem IsNot Nothing Then uxSuccessorTextBox.Text = uxSuccessorDropDown.Text
    End Sub

End Class

''' <summary>
''' What SytatoCplJacket posts to Sytato/CPLJacket/JacketIssueOrRevise for a commitment or jacket.
''' </summary>
Public Class sytatoJacketRequest
    ''' <summary>
    ''' JavaScriptSerializer posts this and Newtonsoft stores it with AddRequestData; both use the
    ''' property names as JSON keys, so renaming a property changes what is sent and stored.
    ''' </summary>
    Public Property AgencyID As String
    Public Property Agencyname As String
    Public Property Location As String
    Public Property Branch As String
    Public Property emailAddress As String
    Public Property ClientID As Integer
    Public Property CCMasterID As Long
    Public Property productActionStr As String
    Public Property coveredPartyStr As String
    Public Property cplFormStr As String
    Public Property jacketFormName As String
    Public Property lenderSuccessorLanguage As String
    ''' <summary>
    ''' Set from the owner's COVERAGE when the request is sent, or 0 when there is none.
    ''' </summary>
    Public Property liabilityamount As Decimal
    Public Property municipalCode As String
    ''' <summary>
    ''' Both lists are sent empty, never null, for a commitment.
    ''' </summary>
    Public Property endorsementsList As List(Of EndorsementData)
    Public Property questionAnswerList As List(Of questionAnswer)
End Class

''' <summary>
''' Sytato's answer to a jacket issue: the CPL answer's document and order values, and the policy
''' number of the jacket.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class SytatoAccessIntegrationNewJacketResponse
    Inherits SytatoAccessIntegrationNewCPLResponse

    ''' <summary>
    ''' The jacket path stores this value as the order's policy number on the new row.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property policyNumber As String
End Class
