' Builds and posts an underwriting request from the form's fields, and handles a background load
' that fills the firm, office, underwriter, policy type, approver and endorsement lists. Choosing
' a firm starts the background worker with argument "1". Argument "0" also fetches list data from
' the remote API into UWBLists and marks it not yet loaded, so the completion handler binds those
' lists only once. The completion handler and the firm selection handler share the bLoading flag,
' so binding the firm list in code does not start the worker again. Submission uploads the marked
' documents, posts UWRSubmitRequest as JSON, and closes the form only when the response reports
' success.
Imports Telerik.WinControls.UI
Imports EASendMail
Imports welteTix.ccLink
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports welteTix.Helpers

Partial Public Class FATICUWR
    Inherits Telerik.WinControls.UI.RadForm



    ''' <summary>
    ''' Both validations are called before either result is checked, so each one runs even when the
    ''' other fails. The request goes into the req field rather than a local variable, so it is
    ''' still set after this method returns.
    ''' </summary>
    Private Sub uxSubmitUWR_Click(sender As Object, e As EventArgs) Handles uxSubmitUWR.Click
        Dim validPage1 As Boolean = ValidatePage1()
        Dim validPage3 As Boolean = ValidatePage3()
        Dim res As Response
        If validPage1 Then
            If validPage3 Then
                req = New UWRSubmitRequest()
                With req
                    .officeID = uxOffice.SelectedValue
                    .firmID = UxFirm.SelectedValue
                    .firmName = UxFirm.Text
                    .UWCode = uxUnderwriter.SelectedValue
                    ' Sends the whole bound UWBApprover object, not just its id. The placeholder
                    ' row inserted at index 0 has UserTypeCdId 0.
                    .approver = uxApprover.SelectedItem.DataBoundItem
                    .ccMasterID = ccMasterId
                    .clientID = clientId
                    .closingDate = uxClosingDate.Value
                    .currentUseOfLand = uxCurrentuse.Text
                    .currentUseOfLanddescription = txtOtherUseOfLand.Text
                    ' CInt on SelectedValue turns Nothing into 0 and throws on a value that is not
                    ' numeric. The same holds for the other ID conversions below.
                    .currentUseOfLandID = CInt(uxCurrentuse.SelectedValue)
                    .email = txtEmail.Text
                    .emailAddress = creds.userName
                    .fileNo = ccmaster.FILENO
                    .firstName = txtFirstName.Text
                    .highLiability = ckhighLiability.Checked
                    .highLiabilityComments = txtRiskSummary.Text
                    .inspection = uxInspection.Text
                    .inspectionDate = uxInspectionDate.Value
                    .inspectionID = CInt(uxInspection.SelectedValue)
                    .lastName = txtLastName.Text
                    .liablity = uxMaxLiablityAmount.Value
                    .mortgModification = uxMortgModification.Text
                    .mortgModificationID = CInt(uxMortgModification.SelectedValue)
                    .multistate = uxMultisite.Text
                    ' multistateID stays a string through CStr, unlike the other IDs, which are
                    ' converted with CInt.
                    .multistateID = CStr(uxMultisite.SelectedValue)
                    .otherRisk = ckotherRequests.Checked
                    .otherRiskComments = txtRequestDetails.Text
                    .policies = policyTypes
                    .documents = New List(Of UWRDocument)
                    ' Column 0 marks a row to send and column 3 holds the id of a document already
                    ' uploaded. Column 0 is reset to 0 once the request is accepted, so a later click
                    ' does not pick it up again.
                    For Each r As GridViewRowInfo In uxDocsGridView.Rows
                        ' This fresh instance is replaced by the row's bound item only when the
                        ' row is marked.
                        Dim d As New Models.Simplifile.Documents
                        If r.Cells(0).Value <> 0 Then
                            d = r.DataBoundItem
                            Dim imdocId As Long = 0
                            ' In cloud mode, a nonzero id in column 3 means the file is sent
                            ' without being uploaded again. For example, if the first click
                            ' uploads a file and stores id 57, and the server then rejects the
                            ' request, the mark stays set and the next click reuses 57.
                            If docsInCloud = True Then
                                If r.Cells(3).Value = 0 Then
                                    ' UploadDocument returns the new id. It is written to the
                                    ' model before conversion, so the UWRDocument carries it, and
                                    ' to column 3 for later clicks.
                                    imdocId = UploadDocument(d.FullName)
                                    d.Id = imdocId
                                    .documents.Add(GetUWRDocFromSimpDoc(d))
                                    r.Cells(3).Value = imdocId
                                Else
                                    .documents.Add(GetUWRDocFromSimpDoc(d))
                                End If
                            Else
                                ' Outside cloud mode, every marked row is uploaded again on each
                                ' click, even if an earlier failed attempt already uploaded it.
                                imdocId = UploadDocument(d.FullName)
                                d.Id = imdocId
                                .documents.Add(GetUWRDocFromSimpDoc(d))
                                r.Cells(3).Value = imdocId
                            End If
                        End If
                    Next
                    .requestName = txtRequestName.Text
                    .survey = uxSurvey.Text
                    .surveyDate = uxSurveyDate.Value
                    .surveyID = CInt(uxSurvey.SelectedValue)
                    .transactionType = uxTransactionType.Text
                    .transactionTypeID = CInt(uxTransactionType.SelectedValue)
                    .transTypeDescription = UxOtherTransaction.Text
                End With
                ' Json.NET serializes the request and posts it to "Remittance/SubmitUWBRequest".
                ' The raw reply is then parsed into Response.
                res = JsonConvert.DeserializeObject(Of Response)(
                    APIFunctions.CallBrariZaAPI(
                        WebMethods.POSTMethod, "Remittance/SubmitUWBRequest", Newtonsoft.Json.JsonConvert.SerializeObject(req
                    )))
                ' On success the marks are cleared, refreshOrders is set and the form closes. On
                ' failure the form stays open, with its marks and column 3 ids kept for another
                ' try.
                If res.success Then
                    For Each r As GridViewRowInfo In uxDocsGridView.Rows
                        r.Cells(0).Value = 0
                    Next
                    refreshOrders = True
                    Me.Close()
                Else
                    MsgBox("Error submitting Underwriting request. - " & res.ErrorMessage, MsgBoxStyle.Critical, Text)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs on the worker thread. Argument "0" returns firms and also fetches the list data; any
    ''' other argument returns offices. Exceptions thrown here reach the completion handler as
    ''' e.Error.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _loadFirmOfficeThread.DoWork
        If e.Argument.ToString = "0" Then
            e.Result = firms
            ' The query carries the client id, the file number from args(1), the ccMaster id, the
            ' user name, and a state code converted from the property's state name.
            Dim q = New With {Key .ClientID = clientId, Key .fileno = args(1), Key .ccMasterID = ccMasterId, Key .userName = creds.userName, Key .stateCode = StateRoutinesClass.StateNameToInitials(prop.PROPSTATE)}
            UWBLists = JsonConvert.DeserializeObject(Of UWBTransResponse)(
                    APIFunctions.CallBrariZaAPI(
                        WebMethods.POSTMethod, "Remittance/GetUWBListItemData", JsonConvert.SerializeObject(q)))
            ' Set to False after each fetch so the completion handler binds the lists and then
            ' flips it to True. The "1" path never fetches, so a "0" run must complete first;
            ' otherwise the completion handler reads UWBLists before it is set.
            UWBLists.loaded = False
        Else
            e.Result = offices
        End If

    End Sub

    ''' <summary>
    ''' Changes are ignored while bLoading is set during binding in code, or while a load is
    ''' running. A change made while the worker is busy is dropped, not queued.
    ''' </summary>
    Private Sub UxFirm_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles UxFirm.SelectedIndexChanged
        If Me.UxFirm.SelectedItem IsNot Nothing Then
            If bLoading = False AndAlso Not Me._loadFirmOfficeThread.IsBusy Then
                Me.uxInitializeWaitingBar.StartWaiting()
                Me.uxInitializeWaitingBar.Visible = True
                Me._loadFirmOfficeThread.RunWorkerAsync("1")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends. The waiting bar is stopped first, so it is hidden
    ''' whatever the outcome.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _loadFirmOfficeThread.RunWorkerCompleted
        Me.uxInitializeWaitingBar.StopWaiting()
        Me.uxInitializeWaitingBar.Visible = False

        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Text)
        ElseIf e.Result IsNot Nothing Then
            ' The result is cast to JALROVIOBusTransResponse, so firms and offices must both hold
            ' that type.
            Dim tResult As JALROVIOBusTransResponse = CType(e.Result, JALROVIOBusTransResponse)
            If Not tResult.success Then
                MsgBox(tResult.ErrorMessage, MsgBoxStyle.Critical, Text)
            Else
                ' bLoading is set before the data source and selected value change, so the
                ' SelectedIndexChanged events they raise do not start the worker again.
                If tResult.firmloaded = True Then
                    Me.UxFirm.DisplayMember = "Value"
                    Me.UxFirm.ValueMember = "Key"
                    bLoading = True
                    Me.UxFirm.DataSource = tResult.firms
                    If tResult.firmID <> Nothing Then
                        Me.UxFirm.SelectedValue = tResult.firmID
                        If tResult.lockinOfficeandUnderwriterCode = True Then
                            Me.UxFirm.Enabled = False
                        End If
                    End If
                End If

                Dim underwriterCode As String
                bLoading = False


                Dim _offices As List(Of NameValue) = If(tResult.offices IsNot Nothing, DictionaryToNameValue(tResult.offices), New List(Of NameValue))
                If tResult.offices IsNot Nothing Then
                    If tResult.offices.Count > 1 Then
                        _offices.Insert(0, New NameValue("-1", "-- Please Select --"))
                    End If
                End If

                Me.uxOffice.DisplayMember = "Value"
                Me.uxOffice.ValueMember = "Name"
                Me.uxOffice.DataSource = _offices
                Dim officeid As String = "-1"
                Me.uxUnderwriter.DisplayMember = "Value"
                Me.uxUnderwriter.ValueMember = "Key"
                Me.uxUnderwriter.DataSource = tResult.underWriters
                underwriterCode = tResult.UnderwriterCode
                ' Locking applies unless the client id is 260 or 258; those two clients always
                ' take the unlocked branch. When locked, officeid comes from the response as it
                ' is, even if it is Nothing.
                If tResult.lockinOfficeandUnderwriterCode = True AndAlso CInt(clientId) <> 260 AndAlso CInt(clientId) <> 258 Then
                    Me.uxUnderwriter.Enabled = False
                    officeid = tResult.officeID
                    Me.UxFirm.Enabled = False
                    Me.uxOffice.Enabled = False
                Else
                    ' Order of fallbacks: the response's officeID, then the key of the only
                    ' office, and otherwise the "-1" placeholder.
                    If tResult.officeID IsNot Nothing Then
                        officeid = tResult.officeID
                    Else
                        If tResult.offices IsNot Nothing AndAlso tResult.offices.Count = 1 Then
                            officeid = tResult.offices.Keys.First
                        End If
                    End If
                    Me.uxUnderwriter.SelectedIndex = 0
                End If

                ' An empty code falls back to the first underwriter key. First throws if the
                ' underWriters dictionary is empty.
                If String.IsNullOrEmpty(underwriterCode) Then
                    underwriterCode = tResult.underWriters.Keys.First
                End If
                Me.uxUnderwriter.SelectedValue = underwriterCode
                Me.uxOffice.SelectedValue = officeid
            End If

            ' Bound only on the first completion after a fetch. The placeholders are inserted into
            ' the lists themselves, so binding again would add a second one; the loaded flag
            ' prevents this.
            If UWBLists.loaded = False Then
                UWBLists.loaded = True
                If Not UWBLists.success Then
                    MsgBox(UWBLists.ErrorMessage, MsgBoxStyle.Critical, Text)
                Else
                    If UWBLists.userInfo IsNot Nothing Then
                        txtFirstName.Text = UWBLists.userInfo.FirsName
                        txtLastName.Text = UWBLists.userInfo.LastName
                        txtEmail.Text = UWBLists.userInfo.Email
                    End If

                    Dim blankPolicyType As New AgentNetTypeData
                    blankPolicyType.Description = "-- Please Select --"

                    ' An empty TypeId marks the placeholder policy type.
                    blankPolicyType.TypeId = String.Empty
                    If UWBLists.policyTypes IsNot Nothing Then UWBLists.policyTypes.Insert(0, blankPolicyType)
                    Me.uxPolicyType.DataSource = UWBLists.policyTypes
                    Me.uxPolicyType.DisplayMember = "Description"
                    Me.uxPolicyType.ValueMember = "TypeId"

                    rgEndorsements.DataSource = UWBLists.endorsements
                    ' Documents load after the endorsements and before the approvers.
                    LoadDocuments()

                    Dim blankApprover As New UWBApprover
                    blankApprover.FullName = "-- Please Select --"
                    blankApprover.UserTypeCdId = 0

                    If UWBLists.approvers IsNot Nothing Then UWBLists.approvers.Insert(0, blankApprover)
                    Me.uxApprover.DataSource = UWBLists.approvers
                    Me.uxApprover.DisplayMember = "FullName"
                    Me.uxApprover.ValueMember = "UserTypeCdId"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies each key and value into a NameValue in the dictionary's enumeration order. An empty
    ''' dictionary gives an empty list.
    ''' </summary>
    Private Function DictionaryToNameValue(dict As Dictionary(Of String, String)) As List(Of NameValue)
        Dim answer As List(Of NameValue) = New List(Of NameValue)
        For Each key As String In dict.Keys
            answer.Add(New NameValue(key, dict(key)))
        Next
        Return answer
    End Function

    ''' <summary>
    ''' The summary box is enabled only while the box is checked. Its text is not cleared when the
    ''' box is unchecked, so it is still sent as highLiabilityComments.
    ''' </summary>
    Private Sub ckhighLiability_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckhighLiability.ToggleStateChanged
        If ckhighLiability.Checked = True Then
            txtRiskSummary.Enabled = True
        Else
            txtRiskSummary.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the high-liability box: the details text stays and is sent as otherRiskComments
    ''' even when the box is unchecked.
    ''' </summary>
    Private Sub ckotherRequests_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckotherRequests.ToggleStateChanged
        If ckotherRequests.Checked = True Then
            txtRequestDetails.Enabled = True
        Else
            txtRequestDetails.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Only the exact text "Yes" enables the date, and the match is case-sensitive. Any other
    ''' choice clears the picker, so surveyDate is sent as Nothing.
    ''' </summary>
    Private Sub uxSurvey_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSurvey.SelectedIndexChanged
        If uxSurvey.Text = "Yes" Then
            uxSurveyDate.Enabled = True
        Else
            uxSurveyDate.SetToNullValue()
            uxSurveyDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the survey: any choice other than "Yes" clears the inspection date and disables
    ''' the picker.
    ''' </summary>
    Private Sub uxInspection_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxInspection.SelectedIndexChanged
        If uxInspection.Text = "Yes" Then
            uxInspectionDate.Enabled = True
        Else
            uxInspectionDate.SetToNullValue()
            uxInspectionDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Matches "other" anywhere in the text, ignoring case. Any entry that contains the word
    ''' enables the description box.
    ''' </summary>
    Private Sub uxCurrentuse_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCurrentuse.SelectedIndexChanged
        If uxCurrentuse.Text.ToLower.Contains("other") Then
            txtOtherUseOfLand.Enabled = True
        Else
            txtOtherUseOfLand.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same substring rule as current use, applied to the transaction type's description box.
    ''' </summary>
    Private Sub uxTransactionType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxTransactionType.SelectedIndexChanged
        If uxTransactionType.Text.ToLower.Contains("other") Then
            UxOtherTransaction.Enabled = True
        Else
            UxOtherTransaction.Enabled = False
        End If
    End Sub

End Class

''' <summary>
''' Serialized by Json.NET with the property names as written, so spellings such as liablity become
''' the JSON keys sent to the endpoint.
''' </summary>
Public Class UWRSubmitRequest

    Public Property officeID As String
    Public Property firmID As String
    Public Property firmName As String
    Public Property UWCode As String
    Public Property fileNo As String
    Public Property clientID As Integer
    Public Property ccMasterID As Long
    Public Property emailAddress As String
    Public Property requestName As String
    Public Property closingDate As Date
    Public Property liablity As Decimal
    Public Property transactionType As String
    Public Property transactionTypeID As Integer
    Public Property transTypeDescription As String
    Public Property mortgModification As String
    Public Property mortgModificationID As Integer
    Public Property multistate As String
    Public Property multistateID As String
    Public Property currentUseOfLand As String
    Public Property currentUseOfLandID As Integer
    Public Property currentUseOfLanddescription As String
    Public Property survey As String
    Public Property surveyID As Integer
    ''' <summary>
    ''' Nullable so that a cleared survey or inspection picker serializes as null.
    ''' </summary>
    Public Property surveyDate As Date?
    Public Property inspection As String
    Public Property inspectionID As Integer
    Public Property inspectionDate As Date?
    Public Property policies As List(Of UWRPolicyType)
    Public Property firstName As String
    Public Property lastName As String
    Public Property email As String
    Public Property approver As UWBApprover
    Public Property documents As List(Of UWRDocument)
    Public Property highLiability As Boolean
    Public Property highLiabilityComments As String
    Public Property otherRisk As Boolean
    Public Property otherRiskComments As String
End Class


''' <summary>
''' One is built per sent row through GetUWRDocFromSimpDoc; documentID carries the id that
''' UploadDocument returned.
''' </summary>
Public Class UWRDocument

    Public Property docName As String
    Public Property docType As String
    Public Property documentType As String
    Public Property description As String
    Public Property documentID As Long
End Class
