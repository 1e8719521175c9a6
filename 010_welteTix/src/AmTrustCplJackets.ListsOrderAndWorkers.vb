' Fills the dropdowns of a form for ordering closing protection letters (CPLs) and policy jackets,
' sends the chosen options as JSON to the underwriter API, and lists the resulting orders and
' documents. Option lists come from blocking GET calls, and each depends on the property's state,
' the user's email and the client id. The CPL lender and letter-type lists are reloaded whenever
' the CPL transaction or property type changes. A successful order uploads each returned PDF,
' records it with TelteNexClient, and then starts two background workers. Those workers fill the
' shared orders and docs fields, which their completion handlers then bind to the grids.
Imports System.ComponentModel
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports System.Web
Imports CefSharp
Imports Newtonsoft.Json
Imports System.Net
Imports System.IO
Imports System.Text
Imports welteTix.ccLink
Imports welteTix.SharedHelpers
Imports System.Web.Script.Serialization
Imports welteTix.APIClasses

Partial Public Class AmTrustCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Loads the jacket transaction types and then sets the simultaneous checkbox from the selected
    ''' type, so the checkbox matches the list once it is bound.
    ''' </summary>
    Private Sub GetJacketTransactionTypes()
        Try

            Dim myWebRequest As WebRequest =
                    WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/TitleSearch/GetTransactionTypes" +
                                                            $"?stateCode={StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)}&emailAddress={Uri.EscapeDataString(Creds.userName)}" +
                                                            $"&ClientID={ClientId}"))

            myWebRequest.Method = "Get"
            ' 60000 ms gives the service up to one minute before GetResponse throws and the Catch
            ' below shows the error.
            myWebRequest.Timeout = 60000
            myWebRequest.ContentType = "application/json"

            ' Raising MaxJsonLength to Int32.MaxValue stops the serializer's default length limit
            ' from rejecting a long response.
            Dim serializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            Dim result As List(Of NameValue) = Nothing
            ' GetResponse blocks the UI thread until the body arrives or the timeout expires. The
            ' Using block disposes the reader once the JSON has been read.
            Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                Dim jsonString = sr.ReadToEnd()

                result = serializer.Deserialize(Of List(Of NameValue))(jsonString)
            End Using

            ' DisplayMember and ValueMember are set before DataSource, so the list shows Name and
            ' returns Value from the moment it is bound.
            uxJacketTransactionTypeRadDropDownList.DisplayMember = "Name"
            uxJacketTransactionTypeRadDropDownList.ValueMember = "Value"
            uxJacketTransactionTypeRadDropDownList.DataSource = result

            ' Only a "Sale/Purchase..." type both shows and ticks the simultaneous box. Any other
            ' type hides and clears it, so a hidden box never sends isSimultaneous = True.
            If uxJacketTransactionTypeRadDropDownList.SelectedValue IsNot Nothing Then
                If uxJacketTransactionTypeRadDropDownList.Text.StartsWith("Sale/Purchase") Then
                    uxSimultaneous.Visible = True
                    uxSimultaneous.Checked = True
                Else
                    uxSimultaneous.Visible = False
                    uxSimultaneous.Checked = False
                End If
            End If
        Catch ex As Exception
            ' Any network, HTTP or JSON failure leaves the dropdown as it was and only shows a
            ' message.
            MessageBox.Show("Could Not load Jacket Transaction Types" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lenders depend on the sale price and on the CPL transaction and property types. It therefore
    ''' only gives a useful list once both CPL dropdowns have a value, which the
    ''' SelectedValueChanged handler checks.
    ''' </summary>
    Private Sub GetLenders()
        Try

            ' An unselected dropdown puts an empty value after "transactionTypeId=" or
            ' "propertyTypeId=", because SelectedValue is inserted directly into the query.
            Dim myWebRequest As WebRequest =
                    WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/CPL/GetLenders" +
                                                            $"?stateCode={StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)}&emailAddress={Uri.EscapeDataString(Creds.userName)}" +
                                                            $"&ClientID={ClientId}&salePrice={entCcMaster.SALESPRICE}&transactionTypeId={uxTransactionTypeDropDown.SelectedValue}&propertyTypeId={uxPropertyTypeDropDown.SelectedValue}"))

            myWebRequest.Method = "Get"
            myWebRequest.Timeout = 60000
            myWebRequest.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            Dim result As List(Of TextValueAddressModel) = Nothing
            Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                Dim jsonString = sr.ReadToEnd()

                result = serializer.Deserialize(Of List(Of TextValueAddressModel))(jsonString)
            End Using

            uxLenderDropDown.DisplayMember = "Text"
            uxLenderDropDown.ValueMember = "Value"
            uxLenderDropDown.DataSource = result

            ' The same lender list is bound to the jacket lender dropdown, so both order types
            ' choose from the lenders fetched for the CPL options.
            uxJacketLenders.DisplayMember = "Text"
            uxJacketLenders.ValueMember = "Value"
            uxJacketLenders.DataSource = result

        Catch ex As Exception
            MessageBox.Show("Could Not load Lenders" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Letter types take the same query as lenders. They are refetched together with lenders
    ''' whenever either CPL dropdown changes.
    ''' </summary>
    Private Sub GetLetterTypes()
        Try

            Dim myWebRequest As WebRequest =
                    WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/CPL/GetLetterTypes" +
                                                            $"?stateCode={StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)}&emailAddress={Uri.EscapeDataString(Creds.userName)}" +
                                                            $"&ClientID={ClientId}&salePrice={entCcMaster.SALESPRICE}&transactionTypeId={uxTransactionTypeDropDown.SelectedValue}&propertyTypeId={uxPropertyTypeDropDown.SelectedValue}"))

            myWebRequest.Method = "Get"
            myWebRequest.Timeout = 60000
            myWebRequest.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            Dim result As List(Of NameValue) = Nothing
            Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                Dim jsonString = sr.ReadToEnd()

                result = serializer.Deserialize(Of List(Of NameValue))(jsonString)
            End Using

            uxCplLetterTypes.DisplayMember = "Name"
            uxCplLetterTypes.ValueMember = "Value"
            uxCplLetterTypes.DataSource = result

        Catch ex As Exception
            MessageBox.Show("Could Not load Letter Types" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Property types are not filtered by transaction type or price, only by state and client.
    ''' </summary>
    Private Sub GetPropertyTypes()
        Try

            Dim myWebRequest As WebRequest =
                    WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/TitleSearch/GetPropertyTypes" +
                                                            $"?stateCode={StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)}&emailAddress={Uri.EscapeDataString(Creds.userName)}" +
                                                            $"&ClientID={ClientId}"))

            myWebRequest.Method = "Get"
            myWebRequest.Timeout = 60000
            myWebRequest.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            Dim result As List(Of NameValue) = Nothing
            Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                Dim jsonString = sr.ReadToEnd()

                result = serializer.Deserialize(Of List(Of NameValue))(jsonString)
            End Using

            uxPropertyTypeDropDown.DisplayMember = "Name"
            uxPropertyTypeDropDown.ValueMember = "Value"
            uxPropertyTypeDropDown.DataSource = result

        Catch ex As Exception
            MessageBox.Show("Could Not load Property Types" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Calls the same endpoint as GetPropertyTypes but binds a separate dropdown. The CPL and
    ''' jacket sides therefore keep independent selections.
    ''' </summary>
    Private Sub GetJacketPropertyTypes()
        Try

            Dim myWebRequest As WebRequest =
                    WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/TitleSearch/GetPropertyTypes" +
                                                            $"?stateCode={StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE)}&emailAddress={Uri.EscapeDataString(Creds.userName)}" +
                                                            $"&ClientID={ClientId}"))

            myWebRequest.Method = "Get"
            myWebRequest.Timeout = 60000
            myWebRequest.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }

            Dim result As List(Of NameValue) = Nothing
            Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                Dim jsonString = sr.ReadToEnd()

                result = serializer.Deserialize(Of List(Of NameValue))(jsonString)
            End Using

            uxJacketPropertyTypeRadDropDownList.DisplayMember = "Name"
            uxJacketPropertyTypeRadDropDownList.ValueMember = "Value"
            uxJacketPropertyTypeRadDropDownList.DataSource = result

        Catch ex As Exception
            MessageBox.Show("Could Not load Property Types" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves both CPL dropdowns. Lists are refetched only when both dropdowns have a
    ''' selection, letter types first and then lenders, each as a blocking request.
    ''' </summary>
    Private Sub uxPropertyTypeDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxTransactionTypeDropDown.SelectedValueChanged, uxPropertyTypeDropDown.SelectedValueChanged
        If uxPropertyTypeDropDown.SelectedItem IsNot Nothing AndAlso uxTransactionTypeDropDown.SelectedItem IsNot Nothing Then
            GetLetterTypes()
            GetLenders()
        End If

    End Sub
    ''' <summary>
    ''' Unlike the load path, this handler only shows the box for "Sale/Purchase" types and leaves
    ''' its checked state to the user.
    ''' </summary>
    Private Sub uxJacketTransactionTypeDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxJacketTransactionTypeRadDropDownList.SelectedValueChanged
        If uxJacketTransactionTypeRadDropDownList.SelectedValue IsNot Nothing Then
            If uxJacketTransactionTypeRadDropDownList.Text.StartsWith("Sale/Purchase") Then
                uxSimultaneous.Visible = True
            Else
                ' Clearing Checked together with hiding keeps a hidden box from sending
                ' isSimultaneous = True in the jacket request.
                uxSimultaneous.Visible = False
                uxSimultaneous.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps the collaboration credentials, sets CredsChanged and closes the form, so the new
    ''' credentials are not used by any request on this form.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click

        CredsCollab = HelperFunctions.ChangeCollaborationCredentials(ClientId, Creds, CredsCollab, Partner)
        CredsChanged = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Places a CPL or jacket order, depending on the radio button. Either branch posts JSON,
    ''' stores each returned PDF through UploadDocumentToCloud and records it. It then refreshes the
    ''' grids. A failed validation returns before the refresh, but a caught exception does not.
    ''' </summary>
    Private Sub uxGetCplJacket_Click(sender As Object, e As EventArgs) Handles uxGetCplJacket.Click

        Dim myWebRequest As WebRequest = Nothing
        Dim formdata As String = String.Empty

        ' The same radio button also picks which order list CplJacketsOrdersThread loads.
        If uxCPLRadioButton.ToggleState = ToggleState.On Then
            Try
                ' All four CPL dropdowns must have a selection. Their SelectedValues become the
                ' ids in the request body.
                If uxPropertyTypeDropDown.SelectedItem Is Nothing OrElse
                       uxTransactionTypeDropDown.SelectedItem Is Nothing OrElse
                       uxCplLetterTypes.SelectedItem Is Nothing OrElse
                       uxLenderDropDown.SelectedItem Is Nothing Then
                    MessageBox.Show("All options must have a value.")
                    Return
                End If
                ' POST with a JSON body, unlike the option loaders, which send everything in the
                ' query string.
                myWebRequest = WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/CPL/GetCPL"))
                myWebRequest.Method = "POST"
                myWebRequest.Timeout = 60000
                myWebRequest.ContentType = "application/json"

                Dim requestModel As New AmtrustCPLRequest
                requestModel.emailAddress = Creds.userName
                requestModel.ClientID = ClientId
                requestModel.CCMasterID = CcMasterId
                requestModel.transactionTypeID = uxTransactionTypeDropDown.SelectedValue
                requestModel.propertyTypeID = uxPropertyTypeDropDown.SelectedValue
                requestModel.letterTypeID = uxCplLetterTypes.SelectedValue
                ' Additional field values and successor language come from other members of the
                ' form and are sent alongside the dropdown ids.
                requestModel.nvModelList = GetCPLAdditionalFieldsSelectedValues()
                requestModel.successorlanguage = selectedSuccessorLanguage
                requestModel.useCPLAddress = uxUseCplName.Checked
                requestModel.lenderTypeID = uxLenderDropDown.SelectedValue

                Dim serializer As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                }

                ' The model is serialized with the same raised-limit serializer that later reads
                ' the response.
                Dim json As String = serializer.Serialize(requestModel)
                Dim data As Byte() = Encoding.UTF8.GetBytes(json)

                ' ContentLength is set from the UTF-8 byte count, not the string length, before
                ' the request stream is opened. A non-ASCII character therefore counts as two or
                ' more bytes.
                myWebRequest.ContentLength = data.Length
                Using stream As Stream = myWebRequest.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                End Using

                formdata = String.Empty
                Dim responseBack As New CPLResponse

                ' GetResponse sends the request and throws on an HTTP error status, which lands in
                ' the Catch below.
                Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                    Dim resultback = sr.ReadToEnd()
                    responseBack = serializer.Deserialize(Of CPLResponse)(resultback)
                End Using

                ' success = False shows the service's errorMessage. A success with empty Content
                ' stores nothing and records no row.
                If responseBack IsNot Nothing Then
                    If responseBack.success = False Then
                        MsgBox(responseBack.errorMessage, MsgBoxStyle.Critical, Me.Text)
                    ElseIf responseBack.Content IsNot Nothing AndAlso responseBack.Content.Length > 0 Then
                        Dim nDocID As Long = 0
                        ' The file name is built as "CPL_" & Name & " " & ReferenceNumber &
                        ' ".pdf", so Name "First Bank" and reference "R1" give "CPL_First Bank
                        ' R1.pdf". The "CPL_" prefix is what the local-archive scan matches.
                        nDocID = HelperFunctions.UploadDocumentToCloud(Args, ClientId, CcMasterId, Creds, "CPL_" & responseBack.Name & " " & responseBack.ReferenceNumber & ".pdf", "CPL", responseBack.Content.ToString(), DocsInCloud)
                        Using c As New welteTix.ccLink.TelteNexClient
                            ' Records the order against the document id returned by the upload,
                            ' along with the reference number, letter type text and the returned
                            ' ids.
                            c.InsertIntoTblCPLJacketWithSuffixAndName("CPL", CcMasterId, ClientId, nDocID, "Amtrust", Creds.userName, responseBack.ReferenceNumber, uxCplLetterTypes.Text, responseBack.Id, responseBack.FileId, "")
                        End Using
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("Could Not Get CPL." & vbCrLf & ex.Message)
            End Try
        Else
            Try
                ' Only the jacket property and transaction types are required. Policy values and
                ' lender are sent even when nothing is selected.
                If uxJacketPropertyTypeRadDropDownList.SelectedItem Is Nothing OrElse
                       uxJacketTransactionTypeRadDropDownList.SelectedItem Is Nothing Then
                    MessageBox.Show("All options must have a value.")
                    Return
                End If

                myWebRequest = WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/PolicyJacket/GetPolicyJacket"))
                myWebRequest.Method = "POST"
                myWebRequest.Timeout = 60000
                myWebRequest.ContentType = "application/json"

                'Endorsements most have a value in the ComboColumn
                Dim Endorsements As New List(Of EndorsementModel)
                ' Only endorsement rows whose first cell is non-zero are sent. A row with 0 in
                ' that cell is left out of the request.
                For Each row As GridViewRowInfo In uxJacketEndorsementsRadGridView.Rows
                    If row.Cells(0).Value <> 0 Then
                        ' The row's bound object is sent as it is, so the grid must be bound to
                        ' EndorsementModel items or this cast throws.
                        Endorsements.Add(CType(row.DataBoundItem, EndorsementModel))
                    End If
                Next

                Dim requestModel As New GetPolicyJacketRequest
                requestModel.emailAddress = Creds.userName
                requestModel.ClientID = ClientId
                requestModel.CCMasterID = CcMasterId
                requestModel.transactionTypeID = uxJacketTransactionTypeRadDropDownList.SelectedValue
                requestModel.propertyTypeID = uxJacketPropertyTypeRadDropDownList.SelectedValue
                ' isSimultaneous comes from the checkbox that the transaction-type handlers show,
                ' hide and clear.
                requestModel.isSimultaneous = uxSimultaneous.Checked
                requestModel.endorsementList = Endorsements
                requestModel.loanPolicyValue = uxJacketLoanPolicyRadDropDownList.SelectedValue
                requestModel.ownersPolicyValue = uxJacketOwnersPolicyRadDropDownList.SelectedValue
                requestModel.lenderTypeID = uxJacketLenders.SelectedValue
                Dim serializer As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                }

                Dim json As String = serializer.Serialize(requestModel)
                Dim data As Byte() = Encoding.UTF8.GetBytes(json)

                ' Same body framing as the CPL branch: the UTF-8 byte length is set before the
                ' stream is written.
                myWebRequest.ContentLength = data.Length
                Using stream As Stream = myWebRequest.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                End Using

                formdata = String.Empty

                Dim responseBack As New GetPolicyJacketResponse

                Using sr As StreamReader = New StreamReader(myWebRequest.GetResponse().GetResponseStream())
                    Dim resultback = sr.ReadToEnd()
                    responseBack = serializer.Deserialize(Of GetPolicyJacketResponse)(resultback)
                End Using

                If responseBack IsNot Nothing Then
                    If responseBack.success = False Then
                        MsgBox(responseBack.errorMessage, MsgBoxStyle.Critical, Me.Text)
                    Else

                        ' One response can carry several jackets. Each jacket with content is
                        ' uploaded and recorded separately, and jackets with empty Content are
                        ' skipped.
                        For Each policyjacket As PolicyJacketReport In responseBack.policyJackets
                            If policyjacket.Content IsNot Nothing AndAlso policyjacket.Content.Length > 0 Then
                                Dim nDocID As Long = 0

                                ' The name is "PolicyJacket_" & Name & " " & PolicyNumber &
                                ' ".pdf", for example "PolicyJacket_Owner P100.pdf". The scan
                                ' finds it through its "Jacket_" part.
                                nDocID = HelperFunctions.UploadDocumentToCloud(Args,
                                                                                   ClientId,
                                                                                   CcMasterId,
                                                                                   Creds, "PolicyJacket_" & policyjacket.Name & " " & policyjacket.PolicyNumber & ".pdf", "PolicyJacket",
                                                                                   policyjacket.Content.ToString(), DocsInCloud)

                                Using c As New welteTix.ccLink.TelteNexClient
                                    ' FileId fills both id arguments here, while the CPL branch
                                    ' passes Id and FileId.
                                    c.InsertIntoTblCPLJacketWithSuffixAndName("PolicyJacket", CcMasterId, ClientId, nDocID, "Amtrust", Creds.userName, policyjacket.PolicyNumber, policyjacket.Name, policyjacket.FileId, policyjacket.FileId, "")
                                End Using

                            End If
                        Next

                    End If
                End If
            Catch ex As Exception

                MessageBox.Show("Could Not Get Jacket." & vbCrLf & ex.Message)

            End Try

        End If
        ' The refresh reruns both workers after either branch, whether the order succeeded, failed
        ' or threw.
        uxRefreshOrders.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and builds the document list in the docs field, which
    ''' RunWorkerCompleted binds. It either asks the service or scans a local archive folder.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketDocumentsThread.DoWork
        docs = New List(Of ccLink.tblDocument)

        ' With DocsInCloud set, the service supplies the documents for this CcMasterId and
        ' ClientId, and the folder scan is skipped.
        If DocsInCloud Then
            Using c As New welteTix.ccLink.TelteNexClient
                docs = c.GetCPLJacketDocumentsByCCMasterID(CcMasterId, ClientId).ToList
            End Using
        Else

            ' The folder is Args(2) followed by "ARCHIVE DOCUMENTS\" and a file-name-safe form of
            ' the trimmed Args(1). A missing folder leaves docs empty.
            Dim strFolderPath As String = Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim)
            If IO.Directory.Exists(strFolderPath) = True Then
                Dim files() As IO.FileInfo = New IO.DirectoryInfo(strFolderPath).GetFiles("*.pdf")
                If files.Count <> 0 Then

                    For Each fi As IO.FileInfo In files
                        ' Checks run in order and the first match wins: "CPL_", "CSL_", "Jacket_",
                        ' then "Commitment_". So "CPL_First Bank R1.pdf" becomes CPL,
                        ' "PolicyJacket_Owner P100.pdf" becomes PolicyJacket, and a PDF matching
                        ' none is left out.
                        If fi.Name.Contains("CPL_") Then
                            Dim doc As New ccLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "CPL"
                            ' Local files get DocumentID 0 because they have no database row.
                            ' Their size and date come from the file system.
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)
                        ElseIf fi.Name.Contains("CSL_") Then
                            Dim doc As New ccLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "CSL"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)
                        ElseIf fi.Name.Contains("Jacket_") Then
                            Dim doc As New ccLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fi.LastWriteTime
                            doc.DocType = "PolicyJacket"
                            doc.DocumentID = 0
                            doc.DocumentName = fi.Name
                            doc.FileSize = fi.Length
                            docs.Add(doc)
                        ElseIf fi.Name.Contains("Commitment_") Then
                            Dim doc As New ccLink.tblDocument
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
        ' Both sources end newest first, the same order the grid sort descriptor applies.
        docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList
    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes. If DoWork threw, the exception arrives here in e.Error and the
    ''' grid keeps its previous data.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketDocumentsThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show("Could Not load Documents" & vbCrLf & e.Error.Message)
            Return
        End If
        ' BeginUpdate and EndUpdate wrap the sort and rebind, so the grid redraws once after all
        ' changes.
        uxDocumentsGridView.TableElement.BeginUpdate()
        uxDocumentsGridView.SortDescriptors.Clear()
        uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxDocumentsGridView.EnableSorting = True
        uxDocumentsGridView.DataSource = docs
        ' Makes the first row current only when there is one, because ChildRows(0) on an empty
        ' grid would fail.
        If docs.Count > 0 Then
            uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Loads CPL or jacket orders for this file, depending on the radio button. The result goes
    ''' into the orders field for the completion handler.
    ''' </summary>
    Private Sub CplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketsOrdersThread.DoWork
        Using c As New welteTix.ccLink.TelteNexClient
            If uxCPLRadioButton.ToggleState = ToggleState.On Then
                orders = c.GetCPLsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).ToList
            Else
                orders = c.GetJacketsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).ToList
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Binds the orders the worker loaded, sorted newest first, and selects the top row. On error
    ''' it only shows the message.
    ''' </summary>
    Private Sub CplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketsOrdersThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show("Could Not load Orders" & vbCrLf & e.Error.Message)
            Return
        End If
        uxOrdersGridView.TableElement.BeginUpdate()
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        uxOrdersGridView.DataSource = orders
        If orders.Count > 0 Then
            uxOrdersGridView.ChildRows(0).IsCurrent = True
        End If
        uxOrdersGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxOrdersGridView)
    End Sub

    ''' <summary>
    ''' Formats document grid cells: it formats file sizes, shows an icon per file extension, and
    ''' clears images from other columns.
    ''' </summary>
    Private Sub uxDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocumentsGridView.CellFormatting
        Select Case e.Column.Name.ToLower
            Case "size"
                ' Header cells hold the column caption rather than a size, so they are skipped
                ' before the CLng conversion.
                If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement Then Exit Select
                ' A size of 0, such as a document with no recorded size, shows as blank. Otherwise
                ' grouping separators are added, so 1234567 shows as "1,234,567" in a culture that
                ' uses commas.
                Dim lngSize As Long = CLng(e.CellElement.Value)
                If lngSize = 0 Then
                    e.CellElement.Text = String.Empty
                Else
                    e.CellElement.Text = lngSize.ToString("N0")
                End If

            Case "documentname"
                ' "CPL_X.pdf" gives ".pdf". A name with no extension gives an empty string, which
                ' the next line turns into ".".
                Dim strExt As String = IO.Path.GetExtension(e.CellElement.Text)
                'do embedded images exist?
                If strExt.IndexOf(".") = -1 Then strExt = "." & strExt
                ' Each icon is fetched from the system once per extension and then reused from
                ' ImageList1 by its key.
                If Me.ImageList1.Images.ContainsKey(strExt) = False Then
                    Me.ImageList1.Images.Add(strExt, IconClass.GetSmallIconFromExtension(strExt).ToBitmap)
                End If
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = Me.ImageList1.Images(strExt)
                'align image with text text
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText

            ' Telerik reuses cell elements as the grid scrolls, so other columns clear the locally
            ' set image, alignment and enabled values. Without this, document icons would appear
            ' in unrelated cells.
            Case Else
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(Telerik.WinControls.RadElement.EnabledProperty, Telerik.WinControls.ValueResetFlags.Local)

        End Select

        ' Compares the exact type, not TypeOf, so subclasses of GridCommandCellElement are not
        ' matched.
        If e.CellElement.GetType() Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            ' When the command button has an image, its fill and border are collapsed so only the
            ' icon shows.
            If commandCell IsNot Nothing AndAlso (DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing) Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts each worker only when it is idle. Calling RunWorkerAsync on a busy BackgroundWorker
    ''' throws, so a click during a load skips that worker.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        If CplJacketsOrdersThread.IsBusy = False Then CplJacketsOrdersThread.RunWorkerAsync()
        If CplJacketDocumentsThread.IsBusy = False Then CplJacketDocumentsThread.RunWorkerAsync()
    End Sub

End Class
