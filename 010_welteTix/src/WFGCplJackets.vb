' Lets a user order a CPL or a policy jacket for one file through a remote web API, and lists
' earlier orders and related PDF documents for that file. Load reads the file's master and
' property records, then switches the CPL radio on, and that toggle handler loads agencies and
' starts a refresh. Each dropdown's selection fetches the next list in a chain: agency, then
' state, then letter type, then attorneys for a CPL or clauses, codes and property types for a
' jacket. The Get button creates a CPL directly, uploads it and records it, or hands a jacket
' request to the WFGEndorsement dialog. Two background workers refill the shared docs and orders
' lists, and their completion handlers bind those lists to the grids.
Imports System.ComponentModel
Imports System.IO
Imports System.Web.Script.Serialization
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

''' <summary>
''' Form driven by the public fields below, which the caller must set before showing it, because
''' Load reads Args, Creds, DbEngine and CredsCollab at once.
''' </summary>
Public Class WFGCplJackets
    ''' <summary>
    ''' Args(1) is trimmed and used as the file number in the title, folder names and jacket
    ''' request; Args(2) is joined directly to "ARCHIVE DOCUMENTS\", so it must already end with a
    ''' path separator; Args(0) is only passed on to DocumentViewer.
    ''' </summary>
    Public Args() As String                                                     ' Passed from Closer's Choice for command line
    Public Logo As Image = Nothing
    '========================================
    Public Creds As Models.Credentials.LinkCredentials = Nothing       ' parsed from command line
    ''' <summary>
    ''' Read in Load only when btnCredentials is visible, and replaced by whatever the credential
    ''' helper returns when that button is clicked.
    ''' </summary>
    Public CredsCollab As Models.Credentials.StoredCredentialResponse = Nothing        ' Instance of the collab credentails object
    ''' <summary>
    ''' Chooses between the cloud document list and a local folder scan, and between the Downloads
    ''' subfolder and the archive folder when a document is viewed.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    ''' <summary>
    ''' Sent with every create call, order lookup and document upload, so all of them act on the
    ''' same master record.
    ''' </summary>
    Public CcMasterId As Long = 0
    Public ClientId As Integer = 0
    ''' <summary>
    ''' Given to the two DAL reads in Load and passed on to the WFGEndorsement dialog.
    ''' </summary>
    Public DbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Passed to the order lookups and to the tblCPLJacket insert, so orders are stored and listed
    ''' per partner.
    ''' </summary>
    Public Partner As String = String.Empty                                     ' Optional Partner ID
    ''' <summary>
    ''' Set just before the form closes from the credentials button, so the caller can tell that
    ''' close from an ordinary one.
    ''' </summary>
    Public CredsChanged As Boolean = False
    ''' <summary>
    ''' Only passed through to DocumentViewer.
    ''' </summary>
    Public MRUBranch As String = String.Empty

    ''' <summary>
    ''' Replaced wholesale by the documents worker and bound to the documents grid by its completion
    ''' handler.
    ''' </summary>
    Private docs As New List(Of tblDocument)
    ''' <summary>
    ''' Filled by the orders worker with CPLs or jackets, depending on which radio was on when the
    ''' worker ran.
    ''' </summary>
    Private orders As New List(Of tblCPLJacket)
    ''' <summary>
    ''' Holds the lender and CPL address fields that feed uxCplAddressLabel.
    ''' </summary>
    Private entCcMaster As CCMASTER = Nothing
    ''' <summary>
    ''' Its PROPTYPE is sent with each CPL create call and picks the default jacket property type.
    ''' </summary>
    Private entProperty As [PROPERTY] = Nothing
    ''' <summary>
    ''' Each widest field stays zero until its dropdown popup first opens; after that the stored
    ''' value is non-zero, so the width is computed only once per form, even if the list is later
    ''' rebound.
    ''' </summary>
    Private widestCplAgency As Integer = 0
    Private widestCplClauses As Integer = 0
    Private widestCplAttorney As Integer = 0
    Private widestJacketAgency As Integer = 0
    Private widestJacketClauses As Integer = 0
    Private widestJacketType As Integer = 0

#Region "Background Threads"
    ''' <summary>
    ''' Two separate workers let order and document refreshes run side by side; callers check IsBusy
    ''' before starting either one.
    ''' </summary>
    Private WithEvents CplJacketDocumentsThread As New BackgroundWorker
    Private WithEvents CplJacketsOrdersThread As New BackgroundWorker
#End Region

    ''' <summary>
    ''' The master and property records must be read before the CPL radio is switched on, because
    ''' that switch runs the toggle handler, which reads entCcMaster to build the address label.
    ''' </summary>
    Private Sub WFGCplJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = Logo
        ' The trimmed file number is shown in the title bar.
        Me.Text = "Services Gateway - CPL / Jackets (WFG) - " & Args(1).Trim

        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
        uxUser.Text = Creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = DocsInCloud.ToString
        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed

        ' The partner login row is collapsed when the credentials button is hidden, so CredsCollab
        ' is read only when the button is shown.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
        End If

        ' Read properties
        entCcMaster = (New CcMasterDAL(Args(2), DbEngine)).GetRecord(Args(1))
        ' Both DAL calls use Args(2) and the file number from Args(1), so a wrong path or file
        ' number fails here, before any API call.
        entProperty = (New PropertyDAL(Args(2), DbEngine)).GetRecord(Args(1), 1)

        ' When the state changes, this runs uxCplRadioButton_ToggleStateChanged, which loads CPL
        ' agencies and starts the first refresh of the orders and documents grids.
        uxCPLRadioButton.ToggleState = ToggleState.On
    End Sub

    ''' <summary>
    ''' First step of the CPL chain: the chosen agency loads its states for instrumentType=CPL.
    ''' Rebinding the state list can change its selection and so run the state handler next.
    ''' </summary>
    Private Sub uxCplAgencyDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxCplAgencyDropDown.SelectedValueChanged
        If uxCplAgencyDropDown.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            ' Only the user name is URL-escaped; ClientId and the agency value are appended as
            ' they are.
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                "Client/CPLJacket/WFG/WFGGetAgentStates?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=CPL&AgentID=" & uxCplAgencyDropDown.SelectedValue, String.Empty)
            ' Lifts the serializer's default JSON length limit so that large pair lists still
            ' deserialize.
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim ResponseObject As WFGDataResponse
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            ' On an error the message is shown and the state list keeps whatever it was bound to
            ' before.
            If Not ResponseObject.HasErrors Then
                uxCplStateDropDown.DisplayMember = "Name"
                uxCplStateDropDown.ValueMember = "Value"
                uxCplStateDropDown.DataSource = ResponseObject.PairsList
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Jacket version of the agency step: it asks for states with instrumentType=Jacket and fills
    ''' the jacket state list.
    ''' </summary>
    Private Sub uxJacketAgencyDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxJacketAgencyDropDown.SelectedValueChanged
        If uxJacketAgencyDropDown.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                "Client/CPLJacket/WFG/WFGGetAgentStates?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=Jacket&AgentID=" & uxJacketAgencyDropDown.SelectedValue, String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim ResponseObject As WFGDataResponse
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If Not ResponseObject.HasErrors Then
                uxJacketStateDropDown.DisplayMember = "Name"
                uxJacketStateDropDown.ValueMember = "Value"
                uxJacketStateDropDown.DataSource = ResponseObject.PairsList
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A CPL state change makes two calls: mortgage clauses keyed by state only, then letter types
    ''' keyed by agency and state. The serializer built for the first call is reused for the second.
    ''' </summary>
    Private Sub uxCplStateDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxCplStateDropDown.SelectedValueChanged
        If uxCplStateDropDown.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Dim ResponseObject As WFGDataResponse

            ' First get the clauses
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                "Client/CPLJacket/WFG/WFGCPLGetMortgageClauses?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&StateID=" & uxCplStateDropDown.SelectedValue, String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If Not ResponseObject.HasErrors Then
                uxCplClausesDropDown.DisplayMember = "Name"
                uxCplClausesDropDown.ValueMember = "Value"
                uxCplClausesDropDown.DataSource = ResponseObject.PairsList
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If

            ' Now get the letter types
            If uxCplAgencyDropDown.SelectedItem IsNot Nothing AndAlso uxCplStateDropDown.SelectedItem IsNot Nothing Then
                Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                    "Client/CPLJacket/WFG/WFGGetAgentLetterTypes?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=CPL&AgentID=" & uxCplAgencyDropDown.SelectedValue & "&StateID=" & uxCplStateDropDown.SelectedValue, String.Empty)
                ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
                If Not ResponseObject.HasErrors Then
                    uxCplLetterTypes.DisplayMember = "Name"
                    uxCplLetterTypes.ValueMember = "Value"
                    uxCplLetterTypes.DataSource = ResponseObject.PairsList
                Else
                    MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For jackets a state change only loads letter types; the jacket clauses come later from the
    ''' letter type handler, because they depend on the jacket ID.
    ''' </summary>
    Private Sub uxJacketStateDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxJacketStateDropDown.SelectedValueChanged
        If uxJacketAgencyDropDown.SelectedItem IsNot Nothing AndAlso uxJacketStateDropDown.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Dim ResponseObject As WFGDataResponse

            ' Get the Letter Types
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                "Client/CPLJacket/WFG/WFGGetAgentLetterTypes?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=Jacket&AgentID=" & uxJacketAgencyDropDown.SelectedValue & "&StateID=" & uxJacketStateDropDown.SelectedValue, String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If Not ResponseObject.HasErrors Then
                uxJacketLetterTypes.DisplayMember = "Name"
                uxJacketLetterTypes.ValueMember = "Value"
                uxJacketLetterTypes.DataSource = ResponseObject.PairsList
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The credential helper gets the current collaboration credentials and returns the
    ''' replacement. The form then closes at once instead of reloading with the new login.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        CredsCollab = HelperFunctions.ChangeCollaborationCredentials(ClientId, Creds, CredsCollab, Partner)
        CredsChanged = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates the selected instrument. Both branches end by forcing a refresh of both grids,
    ''' except on a validation failure or a CPL error, which exit early.
    ''' </summary>
    Private Sub uxGetCplJacket_Click(sender As Object, e As EventArgs) Handles uxGetCplJacket.Click
        If uxCPLRadioButton.ToggleState = ToggleState.On Then
            ' Agency, state and letter type are required; the attorney and clause lists are not
            ' checked, so their values may be blank, as with the attorney placeholder whose value
            ' is an empty string.
            If uxCplAgencyDropDown.SelectedItem Is Nothing OrElse uxCplStateDropDown.SelectedItem Is Nothing OrElse uxCplLetterTypes.SelectedItem Is Nothing Then
                MessageBox.Show("All options must have a value.")
                Exit Sub
            Else
                Dim serializer As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Dim Response As String = String.Empty
                Dim CplResponse As WFGCPLResponse

                ' The two requests differ only in the final cplLendName flag, which follows the
                ' same toggle that chooses between the CPL and lender address shown in
                ' uxCplAddressLabel.
                If uxUseCplName.ToggleState = ToggleState.Off Then
                    ' The letter type name is the display text and is escaped; the selected
                    ' values, CcMasterId and PROPTYPE are appended unescaped.
                    Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                        "Client/CPLJacket/WFG/WFGCreateCPL?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString &
                        "&CCMasterID=" & CcMasterId & "&agency=" & uxCplAgencyDropDown.SelectedValue & "&StateID=" & uxCplStateDropDown.SelectedValue &
                        "&typeproperty=" & entProperty.PROPTYPE & "&letterTypeValue=" & uxCplLetterTypes.SelectedValue &
                        "&letterTypeName=" & Uri.EscapeDataString(uxCplLetterTypes.Text) & "&mortgageclause=" & uxCplClausesDropDown.SelectedValue &
                        "&approvedattorney=" & uxCplAttorneyDropDown.SelectedValue & "&cplLendName=false", String.Empty)
                Else
                    Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod,
                        "Client/CPLJacket/WFG/WFGCreateCPL?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString &
                        "&CCMasterID=" & CcMasterId & "&agency=" & uxCplAgencyDropDown.SelectedValue & "&StateID=" & uxCplStateDropDown.SelectedValue &
                        "&typeproperty=" & entProperty.PROPTYPE & "&letterTypeValue=" & uxCplLetterTypes.SelectedValue &
                        "&letterTypeName=" & Uri.EscapeDataString(uxCplLetterTypes.Text) & "&mortgageclause=" & uxCplClausesDropDown.SelectedValue &
                        "&approvedattorney=" & uxCplAttorneyDropDown.SelectedValue & "&cplLendName=true", String.Empty)
                End If
                ' A Nothing result fails both checks below, so nothing is uploaded or recorded, no
                ' message appears, and the refresh still runs.
                CplResponse = serializer.Deserialize(Of WFGCPLResponse)(Response)
                If CplResponse IsNot Nothing AndAlso CplResponse.HasErrors Then
                    MessageBox.Show(CplResponse.ErrorDescription)
                    Exit Sub
                Else
                    ' A CPL is stored only when the response carries document content; an empty
                    ' CplBytes means nothing is uploaded or recorded.
                    If CplResponse IsNot Nothing AndAlso CplResponse.CplBytes <> String.Empty Then
                        Dim DocumentID As Long = 0
                        ' The "CPL_" prefix is also what the local folder scan uses to classify
                        ' the file as a CPL. The check ignores case: "12345" becomes
                        ' "CPL_12345.pdf", while "Letter.PDF" stays "CPL_Letter.PDF".
                        Dim DocumentName As String = "CPL_" & CplResponse.CplDocumentName
                        If Not DocumentName.ToLower.Contains(".pdf") Then
                            DocumentName = "CPL_" & CplResponse.CplDocumentName & ".pdf"
                        End If
                        ' The upload helper receives CplBytes as the string from the response
                        ' along with the DocsInCloud flag, and its returned ID links the new
                        ' tblCPLJacket row to the stored document.
                        DocumentID = HelperFunctions.UploadDocumentToCloud(Args, ClientId, CcMasterId, Creds, DocumentName, "CPL", CplResponse.CplBytes, DocsInCloud)
                        Using ccService As New TelteNexClient
                            ' The order row records type "CPL", the partner, the user and the CPL
                            ' number and type from the response, so the orders grid can show it
                            ' after the refresh.
                            ccService.InsertIntoTblCPLJacket("CPL", CcMasterId, ClientId, DocumentID, Partner, Creds.userName, CplResponse.CplNumber, CplResponse.CplType, 0)
                        End Using
                    End If
                End If
            End If
        Else
            ' Jacket orders also need a property type; the statistical code and insured clause are
            ' optional.
            If uxJacketAgencyDropDown.SelectedItem Is Nothing OrElse uxJacketStateDropDown.SelectedItem Is Nothing OrElse uxJacketLetterTypes.SelectedItem Is Nothing OrElse uxJacketPropertyTypesDropDown.SelectedItem Is Nothing Then
                MessageBox.Show("All options must have a value.")
                Exit Sub
            Else
                ' Create the request object
                Dim JacketRequest As New WFGJacketRequest With {
                    .EmailAddress = Creds.userName,
                    .ClientID = ClientId,
                    .CCMasterID = CcMasterId,
                    .Agency = uxJacketAgencyDropDown.SelectedValue,
                    .StateID = uxJacketStateDropDown.SelectedValue,
                    .Fileno = Args(1).Trim,
                    .Typeproperty = uxJacketPropertyTypesDropDown.SelectedValue,
                    .LetterTypeValue = uxJacketLetterTypes.SelectedValue,
                    .LetterTypeName = uxJacketLetterTypes.Text}
                ' Typestatcode is set only when a code is selected; otherwise it keeps the request
                ' object's default value.
                If uxJacketCodesDropDown.SelectedItem IsNot Nothing Then
                    JacketRequest.Typestatcode = uxJacketCodesDropDown.SelectedValue
                End If
                ' The insured clause is sent as the dropdown's display text, not its
                ' SelectedValue, unlike the other fields; it is empty when nothing is chosen.
                JacketRequest.Typeinsuredclause = uxJacketClausesDropDown.Text
                ' IsLender is always False on requests built here.
                JacketRequest.IsLender = False

                ' This form does not submit the jacket itself: the prepared request, credentials,
                ' paths and DB engine go to the WFGEndorsement dialog, with the jacket letter type
                ' value as jacketID and an empty instrument type.
                Dim Endorsements As New WFGEndorsement With {.args = Me.Args,
                                                             .creds = Me.Creds,
                                                             .docsInCloud = Me.DocsInCloud,
                                                             .ccMasterId = CcMasterId,
                                                             .clientId = ClientId,
                                                             .instrumentType = String.Empty,
                                                             .stateID = uxJacketStateDropDown.SelectedValue,
                                                             .jacketID = uxJacketLetterTypes.SelectedValue,
                                                             .jacketReq = JacketRequest,
                                                             .partner = Me.Partner,
                                                             .dbEngine = Me.DbEngine}
                ' Shown modally, so the refresh below runs only after the dialog closes; the form
                ' is disposed explicitly because ShowDialog does not dispose it.
                Endorsements.ShowDialog()
                Endorsements.Dispose()
            End If
        End If
        ' Runs the same code as the refresh button, so both workers start unless one is still
        ' busy.
        uxRefreshOrders.PerformClick()
    End Sub

#Region "Background Threads"
    ''' <summary>
    ''' Runs off the UI thread and only fills docs; binding waits for the completion handler. Cloud
    ''' documents come from the service; otherwise PDFs are read from the file's archive folder and
    ''' given DocumentID 0.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketDocumentsThread.DoWork
        docs = New List(Of tblDocument)

        If DocsInCloud Then
            Using ccService As New TelteNexClient
                docs = ccService.GetCPLJacketDocumentsByCCMasterID(CcMasterId, ClientId).ToList
            End Using
        Else
            ' Same folder that the View command opens directly when documents are not in the
            ' cloud.
            Dim DirPath As String = Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim)
            If Directory.Exists(DirPath) Then
                Dim dir As New System.IO.DirectoryInfo(DirPath)
                ' Only PDF files are considered; a missing or empty folder leaves docs empty.
                Dim files() As FileInfo = dir.GetFiles("*.pdf")
                If files.Count <> 0 Then
                    ' select the ones we want
                    For Each f In files
                        ' Classification uses a case-sensitive substring test on FullName, so the
                        ' folder path counts too. The first match wins in this order: CPL_, CSL_,
                        ' Jacket_, Commitment_. "Jacket_CPL_1.pdf" is listed as CPL, and a file
                        ' with none of these prefixes is skipped.
                        If f.FullName.Contains("CPL_") Then
                            Dim NewDoc As New tblDocument With {
                                    .Active = True,
                                    .CreatedDateTime = f.LastWriteTime,
                                    .DocType = "CPL",
                                    .DocumentID = 0,
                                    .DocumentName = f.Name,
                                    .FileSize = f.Length}
                            docs.Add(NewDoc)
                        ElseIf f.FullName.Contains("CSL_") Then
                            Dim NewDoc As New tblDocument With {
                                    .Active = True,
                                    .CreatedDateTime = f.LastWriteTime,
                                    .DocType = "CSL",
                                    .DocumentID = 0,
                                    .DocumentName = f.Name,
                                    .FileSize = f.Length}
                            docs.Add(NewDoc)
                        ElseIf f.FullName.Contains("Jacket_") Then
                            Dim NewDoc As New tblDocument With {
                                    .Active = True,
                                    .CreatedDateTime = f.LastWriteTime,
                                    .DocType = "PolicyJacket",
                                    .DocumentID = 0,
                                    .DocumentName = f.Name,
                                    .FileSize = f.Length}
                            docs.Add(NewDoc)
                        ElseIf f.FullName.Contains("Commitment_") Then
                            Dim NewDoc As New tblDocument With {
                                    .Active = True,
                                    .CreatedDateTime = f.LastWriteTime,
                                    .DocType = "Commitment",
                                    .DocumentID = 0,
                                    .DocumentName = f.Name,
                                    .FileSize = f.Length}
                            docs.Add(NewDoc)
                        End If
                    Next
                End If
            End If
        End If
        ' Puts the newest documents first, matching the descending sort the grid applies on
        ' binding.
        docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList
    End Sub

    ''' <summary>
    ''' On a worker error the message is shown and the grid keeps its previous rows, whereas the
    ''' orders handler clears its grid on error.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketDocumentsThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' BeginUpdate and EndUpdate batch the sort, rebind and current-row change into one redraw.
        ' ChildRows(0) is the first row of the sorted view, which is the newest document.
        uxDocumentsGridView.TableElement.BeginUpdate()
        uxDocumentsGridView.SortDescriptors.Clear()
        uxDocumentsGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxDocumentsGridView.EnableSorting = True
        uxDocumentsGridView.DataSource = docs
        If docs.Count > 0 Then
            uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxDocumentsGridView.TableElement.EndUpdate()

        ' Columns are resized after EndUpdate, so the widths reflect the newly bound rows.
        HelperFunctions.ResizeGridColumns(uxDocumentsGridView)
    End Sub

    ''' <summary>
    ''' The radio state is read when the worker starts; the ToggleStateChanging handlers block
    ''' switching while it runs, so the loaded kind matches the selected radio when the results are
    ''' bound.
    ''' </summary>
    Private Sub CplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketsOrdersThread.DoWork
        Using ccService As New TelteNexClient
            If uxCPLRadioButton.ToggleState = ToggleState.On Then
                orders = ccService.GetCPLsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).ToList
            Else
                orders = ccService.GetJacketsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).ToList
            End If
        End Using
    End Sub

    ''' <summary>
    ''' On error, orders becomes an empty list so the grid is cleared rather than left showing the
    ''' other instrument's orders.
    ''' </summary>
    Private Sub CplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketsOrdersThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
            orders = New List(Of tblCPLJacket)
        End If
        uxOrdersGridView.TableElement.BeginUpdate()
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        uxOrdersGridView.DataSource = orders
        If orders.Count > 0 Then
            uxOrdersGridView.ChildRows(0).IsCurrent = True
        End If
        uxOrdersGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxOrdersGridView)
    End Sub
#End Region

    ''' <summary>
    ''' Grid cell elements are reused across columns, so the image settings applied for documentname
    ''' are reset locally for every other column, or icons would appear in the wrong cells.
    ''' </summary>
    Private Sub uxDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocumentsGridView.CellFormatting
        Select Case e.Column.Name.ToLower
            Case "size"
                ' Header cells hold the column caption, not a byte count, so they are left alone.
                If Not TypeOf e.CellElement Is GridHeaderCellElement Then
                    Dim nBytes As Long = CLng(e.CellElement.Value)
                    ' Zero-byte entries show blank; other sizes use thousands grouping, so 1234567
                    ' is shown as "1,234,567" under an en-US culture.
                    If nBytes = 0 Then
                        e.CellElement.Text = String.Empty
                    Else
                        e.CellElement.Text = nBytes.ToString("N0")
                    End If
                End If
            Case "documentname"
                ' Path.GetExtension keeps the dot, so "CPL_1.pdf" gives ".pdf"; a name without an
                ' extension gives an empty string, which the next check turns into ".".
                Dim strExtension As String = Path.GetExtension(e.CellElement.Text)

                If strExtension.IndexOf(".") = -1 Then
                    strExtension = "." & strExtension
                End If

                ' Icons are cached in ImageList1 by extension, so the system icon lookup runs once
                ' per extension rather than once per cell paint.
                If Not ImageList1.Images.ContainsKey(strExtension) Then
                    ImageList1.Images.Add(strExtension, IconClass.GetSmallIconFromExtension(strExtension).ToBitmap)
                End If

                e.CellElement.Image = ImageList1.Images(strExtension)
                e.CellElement.ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
                e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
            Case Else
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(RadElement.EnabledProperty, Telerik.WinControls.ValueResetFlags.Local)
        End Select

        ' The exact-type test skips subclasses. Command buttons that carry an image lose their
        ' fill and border, so only the image shows in the cell.
        If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
            Dim pCellElement As GridCommandCellElement
            pCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If pCellElement IsNot Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                pCellElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                pCellElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' A worker that is still running is not restarted, so a click during a load does not queue a
    ''' second run.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        If Not CplJacketsOrdersThread.IsBusy Then CplJacketsOrdersThread.RunWorkerAsync()
        If Not CplJacketDocumentsThread.IsBusy Then CplJacketDocumentsThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Cancels the switch to jackets while orders are loading, so the grid cannot end up showing
    ''' CPL orders under the jacket view.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxJacketsRadioButton.ToggleStateChanging
        args.Cancel = CplJacketsOrdersThread.IsBusy
    End Sub

    ''' <summary>
    ''' Same guard for switching back to CPL while the orders worker is busy.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxCPLRadioButton.ToggleStateChanging
        args.Cancel = CplJacketsOrdersThread.IsBusy
    End Sub

    ''' <summary>
    ''' Acts only when CPL turns on; the Off transition is handled when the jacket radio turns on.
    ''' It shows the CPL panel, sets the address label, loads CPL agencies, refreshes the grids and
    ''' marks the active radio in bold.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxCPLRadioButton.ToggleStateChanged
        If args.ToggleState = ToggleState.On Then
            uxCplGroupBox.Visible = True
            uxJacketGroupBox.Visible = False
            If uxUseCplName.ToggleState = ToggleState.On Then
                uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.CPLSTRET1, entCcMaster.CPLSTRET2, entCcMaster.CPLCITY, entCcMaster.CPLSTATE, entCcMaster.CPLZIP)
            Else
                uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.LENDSTRET1, entCcMaster.LENDSTRET2, entCcMaster.LENDCITY, entCcMaster.LENDSTATE, entCcMaster.LENDZIP)
            End If

            ' Get the Agencies
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGGetAgencies?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=CPL", String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim ResponseObject As WFGDataResponse
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            ' A Nothing response is treated as no error, but nothing is bound, so the agency list
            ' keeps its earlier items.
            If ResponseObject Is Nothing OrElse Not ResponseObject.HasErrors Then
                If ResponseObject IsNot Nothing Then
                    uxCplAgencyDropDown.DisplayMember = "Name"
                    uxCplAgencyDropDown.ValueMember = "Value"
                    uxCplAgencyDropDown.DataSource = ResponseObject.PairsList
                End If
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
            ' Refreshes with the CPL radio now on, so the orders worker loads CPLs.
            uxRefreshOrders.PerformClick()
            uxJacketsRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25)
            uxCPLRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25, FontStyle.Bold)
            uxGetCplJacket.Text = "Get CPL"
        End If
    End Sub

    ''' <summary>
    ''' Jacket version of the toggle: it shows the jacket panel, loads agencies with
    ''' instrumentType=Jacket, refreshes the grids and marks the jacket radio in bold.
    ''' </summary>
    Private Sub uxJacketRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If args.ToggleState = ToggleState.On Then
            uxJacketGroupBox.Visible = True
            uxCplGroupBox.Visible = False

            ' Get the Agencies
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGGetAgencies?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&instrumentType=Jacket", String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim ResponseObject As WFGDataResponse
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If ResponseObject Is Nothing OrElse Not ResponseObject.HasErrors Then
                If ResponseObject IsNot Nothing Then
                    uxJacketAgencyDropDown.DisplayMember = "Name"
                    uxJacketAgencyDropDown.ValueMember = "Value"
                    uxJacketAgencyDropDown.DataSource = ResponseObject.PairsList
                End If
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
            uxRefreshOrders.PerformClick()
            uxCPLRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25)
            uxJacketsRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25, FontStyle.Bold)
            uxGetCplJacket.Text = "Get Policy Jacket"
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all five CPL dropdowns and gives their popup items the agency dropdown's
    ''' font, so every CPL list looks the same.
    ''' </summary>
    Private Sub uxCplAgencyDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxCplAgencyDropDown.VisualListItemFormatting,
                                                                                                                               uxCplLetterTypes.VisualListItemFormatting,
                                                                                                                               uxCplAttorneyDropDown.VisualListItemFormatting,
                                                                                                                               uxCplClausesDropDown.VisualListItemFormatting,
                                                                                                                               uxCplStateDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxCplAgencyDropDown.Font
    End Sub

    ''' <summary>
    ''' Same for the six jacket dropdowns, all matched to the jacket agency dropdown's font.
    ''' </summary>
    Private Sub uxJacketAgencyDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxJacketPropertyTypesDropDown.VisualListItemFormatting,
                                                                                                                                 uxJacketCodesDropDown.VisualListItemFormatting,
                                                                                                                                 uxJacketAgencyDropDown.VisualListItemFormatting,
                                                                                                                                 uxJacketLetterTypes.VisualListItemFormatting,
                                                                                                                                 uxJacketClausesDropDown.VisualListItemFormatting,
                                                                                                                                 uxJacketStateDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxJacketAgencyDropDown.Font
    End Sub

    ''' <summary>
    ''' Handles the View command. Any exception, from the download, the cast or the viewer, is shown
    ''' in a message box instead of propagating.
    ''' </summary>
    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "View"
                    Dim doc As tblDocument = CType(e.Row.DataBoundItem, tblDocument)
                    Dim DownloadsDir As String
                    If DocsInCloud Then
                        ' Cloud documents are opened from a Downloads subfolder of the file's
                        ' archive folder; local ones are opened where the folder scan found them.
                        DownloadsDir = Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim) & "\Downloads"
                    Else
                        DownloadsDir = Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim)
                    End If

                    ' fileSize uses FileSize.Value, so the row must carry a size; rows built by
                    ' the folder scan always set it from the file length.
                    Dim Doc1 As New Documents With {
                        .createDate = doc.CreatedDateTime,
                        .displayText = doc.DocumentName,
                        .fileSize = doc.FileSize.Value,
                        .id = doc.DocumentID,
                        .name = doc.DocumentName,
                        .fullName = DownloadsDir & "\" & doc.DocumentName}

                    ' If we are in the cloud, first download the document
                    If DocsInCloud Then
                        ' The download runs before the viewer is created, so the viewer opens only
                        ' after the fetch has finished.
                        HelperFunctions.DownloadDocumentFromCloud(Args, ClientId, CcMasterId, Creds, doc.DocumentID)
                    End If

                    Using vForm As New DocumentViewer(Args(1).Trim, DocsInCloud, Args(0), Args(2), Doc1, MRUBranch, Nothing)
                        vForm.ShowDialog()
                    End Using

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the address label in step with the toggle, using the same choice as the CPL radio
    ''' handler and the cplLendName flag sent on create.
    ''' </summary>
    Private Sub uxUseCplName_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxUseCplName.ToggleStateChanged
        If uxUseCplName.ToggleState = ToggleState.On Then
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.CPLSTRET1, entCcMaster.CPLSTRET2, entCcMaster.CPLCITY, entCcMaster.CPLSTATE, entCcMaster.CPLZIP)
        Else
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.LENDSTRET1, entCcMaster.LENDSTRET2, entCcMaster.LENDCITY, entCcMaster.LENDSTATE, entCcMaster.LENDZIP)
        End If
    End Sub

    ''' <summary>
    ''' Last step of the CPL chain: agency, state and letter type together load the approved
    ''' attorney list.
    ''' </summary>
    Private Sub uxCplLetterTypes_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxCplLetterTypes.SelectedValueChanged
        If uxCplAgencyDropDown.SelectedItem IsNot Nothing AndAlso uxCplStateDropDown.SelectedItem IsNot Nothing AndAlso uxCplLetterTypes.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGCPLGetAprAtty?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&AgentID=" & uxCplAgencyDropDown.SelectedValue & "&StateID=" & uxCplStateDropDown.SelectedValue & "&letterTypeID=" & uxCplLetterTypes.SelectedValue, String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim ResponseObject As WFGDataResponse
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If Not ResponseObject.HasErrors Then
                ' A "--Please Select--" entry with an empty value goes first, so no attorney is
                ' chosen by default and an empty approvedattorney is sent unless the user picks
                ' one.
                If ResponseObject.PairsList IsNot Nothing Then
                    Dim DemoItem As New NVPair
                    DemoItem.Name = "--Please Select--"
                    DemoItem.Value = String.Empty
                    ResponseObject.PairsList.Insert(0, DemoItem)
                End If
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
            ' The list is bound even after an error, using whatever PairsList the error response
            ' carried.
            uxCplAttorneyDropDown.DisplayMember = "Name"
            uxCplAttorneyDropDown.ValueMember = "Value"
            uxCplAttorneyDropDown.DataSource = ResponseObject.PairsList
        End If
    End Sub

    ''' <summary>
    ''' A jacket letter type change makes up to four calls: insured clauses, UI metadata,
    ''' statistical codes when the metadata asks for them, and property types, all keyed by state
    ''' and jacket ID.
    ''' </summary>
    Private Sub uxJacketLetterTypes_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxJacketLetterTypes.SelectedValueChanged
        If uxJacketStateDropDown.SelectedItem IsNot Nothing AndAlso uxJacketLetterTypes.SelectedItem IsNot Nothing Then
            Dim Response As String
            Dim serializer As JavaScriptSerializer
            Dim ResponseObject As WFGDataResponse

            ' Get the Clauses
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGJacketGetInsuredClauses?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&StateID=" & uxJacketStateDropDown.SelectedValue & "&JacketID=" & uxJacketLetterTypes.SelectedValue, String.Empty)
            serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            If Not ResponseObject.HasErrors Then
                uxJacketClausesDropDown.DisplayMember = "Name"
                uxJacketClausesDropDown.ValueMember = "Value"
                uxJacketClausesDropDown.DataSource = ResponseObject.PairsList
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If

            ' See if we need stat codes
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGJacketGetUIMetaData?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&StateID=" & uxJacketStateDropDown.SelectedValue & "&JacketID=" & uxJacketLetterTypes.SelectedValue, String.Empty)
            ResponseObject = serializer.Deserialize(Of WFGDataResponse)(Response)
            ' The code controls are hidden before each lookup so that codes shown for an earlier
            ' letter type do not stay visible.
            uxJacketCodesDropDown.Visible = False
            uxJacketCodesLabel.Visible = False
            If Not ResponseObject.HasErrors Then
                For Each NVP As NVPair In ResponseObject.PairsList
                    ' Names and values are compared without case: a pair
                    ' "StatisticalCodes"/"Required" shows the codes and fetches them, while
                    ' "StatisticalCodes"/"Hidden" leaves them hidden. The loop stops at the first
                    ' entry that shows them.
                    If NVP.Name.ToLower = "statisticalcodes" Then
                        If NVP.Value.ToLower <> "hidden" Then
                            uxJacketCodesDropDown.Visible = True
                            uxJacketCodesLabel.Visible = True
                            Dim StatCodes As WFGDataResponse = Nothing
                            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGJacketGetStatisticalCodes?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&StateID=" & uxJacketStateDropDown.SelectedValue & "&JacketID=" & uxJacketLetterTypes.SelectedValue, String.Empty)
                            StatCodes = serializer.Deserialize(Of WFGDataResponse)(Response)

                            uxJacketCodesDropDown.DisplayMember = "Name"
                            uxJacketCodesDropDown.ValueMember = "Value"
                            uxJacketCodesDropDown.DataSource = StatCodes.PairsList
                            Exit For
                        End If
                    End If
                Next
            Else
                MsgBox(ResponseObject.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If

            ' Get the types
            Response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGJacketGetPropertyTypes?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId.ToString & "&StateID=" & uxJacketStateDropDown.SelectedValue & "&JacketID=" & uxJacketLetterTypes.SelectedValue, String.Empty)
            Dim Types As WFGDataResponse = serializer.Deserialize(Of WFGDataResponse)(Response)
            ' see if we got something
            If Not Types.HasErrors Then
                uxJacketPropertyTypesDropDown.DisplayMember = "Name"
                uxJacketPropertyTypesDropDown.ValueMember = "Value"
                uxJacketPropertyTypesDropDown.DataSource = Types.PairsList
                ' The default is chosen by position: an empty or "residential" PROPTYPE (any case)
                ' selects the first returned type and anything else selects the second, so this
                ' depends on the order the API returns.
                If entProperty.PROPTYPE.ToLower = "residential" OrElse entProperty.PROPTYPE = String.Empty Then
                    uxJacketPropertyTypesDropDown.SelectedIndex = 0
                Else
                    uxJacketPropertyTypesDropDown.SelectedIndex = 1
                End If
            Else
                MsgBox(Types.ErrorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The popup width is computed on the first open only, because the stored width is then
    ''' non-zero.
    ''' </summary>
    Private Sub uxCplAgencyDropDown_PopupOpening(sender As Object, e As EventArgs) Handles uxCplAgencyDropDown.PopupOpening
        If widestCplAgency = 0 Then widestCplAgency = HelperFunctions.ResizeDropDownWindow(uxCplAgencyDropDown.DropDownListElement)
    End Sub

    Private Sub uxCplClausesDropDown_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxCplClausesDropDown.PopupOpening
        If widestCplClauses = 0 Then widestCplClauses = HelperFunctions.ResizeDropDownWindow(uxCplClausesDropDown.DropDownListElement)
    End Sub

    Private Sub uxCplAttorneyDropDown_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxCplAttorneyDropDown.PopupOpening
        If widestCplAttorney = 0 Then widestCplAttorney = HelperFunctions.ResizeDropDownWindow(uxCplAttorneyDropDown.DropDownListElement)
    End Sub

    Private Sub uxJacketAgencyDropDown_PopupOpening(sender As Object, e As EventArgs) Handles uxJacketAgencyDropDown.PopupOpening
        If widestJacketAgency = 0 Then widestJacketAgency = HelperFunctions.ResizeDropDownWindow(uxJacketAgencyDropDown.DropDownListElement)
    End Sub

    Private Sub uxJacketClausesDropDown_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxJacketClausesDropDown.PopupOpening
        If widestJacketClauses = 0 Then widestJacketClauses = HelperFunctions.ResizeDropDownWindow(uxJacketClausesDropDown.DropDownListElement)
    End Sub

    Private Sub uxJacketCodesDropDown_PopupOpening(sender As Object, e As CancelEventArgs) Handles uxJacketCodesDropDown.PopupOpening
        If widestJacketType = 0 Then widestJacketType = HelperFunctions.ResizeDropDownWindow(uxJacketCodesDropDown.DropDownListElement)
    End Sub

    ''' <summary>
    ''' Shape of every list response; JavaScriptSerializer fills it by property name. PairsList
    ''' items are bound with Name as the display text and Value as the selected value.
    ''' </summary>
    Friend Class WFGDataResponse
        Public Property HasErrors As Boolean
        Public Property ErrorDescription As String
        Public Property PairsList As List(Of NVPair)
    End Class

    ''' <summary>
    ''' Shape of the create-CPL response. CplBytes is kept as a string and passed unchanged to the
    ''' upload helper; CplNumber and CplType go into the order record.
    ''' </summary>
    Private Class WFGCPLResponse
        Public Property HasErrors As Boolean
        Public Property ErrorDescription As String
        Public Property CplBytes As String
        Public Property CplType As String
        Public Property CplDocumentName As String
        Public Property CplNumber As String
    End Class

End Class
