' Sets up a form for ordering CPLs or policy jackets for one closing record, then shows that
' record's CPL, CSL, jacket and commitment documents. On load it reads the master and property
' records keyed by args(1) from the args(2) data path and fills the settlement agency drop-down
' from a web API. It picks CPL or Jacket mode from the property state, then starts two
' BackgroundWorkers, one for orders and one for documents. The documents worker fills the shared
' docs field off the UI thread, and its completion handler binds that list to the grid. Toggling
' the CPL radio button swaps the visible controls and restarts both workers if they are idle.
Imports System.IO
Imports System.Net
Imports CefSharp
Imports welteTix.ccLink
Imports EASendMail
Imports Formatting = Newtonsoft.Json.Formatting
Imports System.ServiceModel.Channels
Imports Telerik.WinControls.UI.Data
Imports MailBee
Imports MailBee.Mime
Imports MailBee.Net
Imports MailBee.SmtpMail
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports System.ServiceModel.Security
Imports Telerik.WinControls
Partial Public Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' entCcMaster and entProperty must be loaded before the state check, because setting a radio
    ''' button's IsChecked can raise uxCplRadioButton_ToggleStateChanged, which reads entCcMaster to
    ''' build the address.
    ''' </summary>
    Private Sub SytatoCplJacket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = My.Resources.sytato_logo_wh_250

        ' args(1) is trimmed here and again wherever it names the archive folder.
        Text = "Services Gateway - CPL / Jackets (Sytato) - " + args(1).Trim

        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"

        uxDocsInCloud.Text = docsInCloud.ToString()

        ' The cloud-document count is assigned above but its label, separator and value are always
        ' hidden.
        uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = ElementVisibility.Collapsed

        ' credsCollab is read only when the credentials button is visible; otherwise the partner
        ' login items are collapsed.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName

        End If


        entCcMaster = (New CcMasterDAL(args(2), dbEngine)).GetRecord(args(1))
        entProperty = (New PropertyDAL(args(2), dbEngine)).GetRecord(args(1), 1)

        LoadSytatoValues()

        ' A New York property gets no CPL, so the CPL button is disabled and the form starts in
        ' Jacket mode; any other state starts in CPL mode.
        If StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) = "NY" Then

            uxCPLRadioButton.Enabled = False

            uxJacketsRadioButton.IsChecked = True

        Else

            uxCPLRadioButton.Enabled = True
            uxCPLRadioButton.IsChecked = True

        End If

        uxSuccessorTextBox.Text = entCcMaster.LENDATTMNT


        ' RunWorkerAsync throws if the worker is already running. Checking IsChecked above may
        ' already have started both workers through the toggle handler, so these checks keep them
        ' from starting twice.
        If _cplJacketsOrdersThread.IsBusy <> True Then

            ordersWaitingBar.Visible = True

            ordersWaitingBar.StartWaiting()

            ' Start the asynchronous operation.
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If

        If _cplJacketDocumentsThread.IsBusy <> True Then

            documentsWaitingBar.Visible = True

            documentsWaitingBar.StartWaiting()

            ' Start the asynchronous operation.
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If


    End Sub

    ''' <summary>
    ''' Switches the form between CPL mode (On) and Jacket mode (Off), then reloads orders and
    ''' documents.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxCPLRadioButton.ToggleStateChanged

        If args.ToggleState = Enumerations.ToggleState.On Then

            uxFormSelectionLabel.Visible = False
            uxFormSelection.Visible = False

            uxCplGroupBox.Visible = True
            uxJacketGroupBox.Visible = False

            uxBranchLabel.Visible = True
            uxCplBranch.Visible = True

            ' The CPL address uses the CPL name and address fields when uxUseCplName is on, and
            ' the lender's fields otherwise. uxUseCplName_ToggleStateChanged builds the same text,
            ' so the two must be changed together.
            If (uxUseCplName.ToggleState = Enumerations.ToggleState.On) Then
                txtCPLAddress.Text = entCcMaster.CPLNAME + vbNewLine + MakeAddress(entCcMaster.CPLSTRET1, entCcMaster.CPLSTRET2, entCcMaster.CPLCITY, entCcMaster.CPLSTATE, entCcMaster.CPLZIP)

            Else
                txtCPLAddress.Text = entCcMaster.LENDNAME + vbNewLine + MakeAddress(entCcMaster.LENDSTRET1, entCcMaster.LENDSTRET2, entCcMaster.LENDCITY, entCcMaster.LENDSTATE, entCcMaster.LENDZIP)
            End If

            uxGetCplJacket.Text = "Get CPL"

            Me.ActiveControl = uxCplAgencyDropDown

        Else


            ' Form selection is offered in Jacket mode only when the jacket type is Commitment.
            If uxJType.Text = "Commitment" Then
                uxFormSelectionLabel.Visible = True
                uxFormSelection.Visible = True
            Else
                uxFormSelectionLabel.Visible = False
                uxFormSelection.Visible = False
            End If

            uxBranchLabel.Visible = False
            uxCplBranch.Visible = False

            uxGetCplJacket.Text = "Get Jacket"

            uxCplGroupBox.Visible = False

            uxLiabilityAmount.Visible = False
            lblLiabilityAmount.Visible = False

            uxMunicipalCodeLabel.Visible = False
            uxMunicipalCodesDropdown.Visible = False


            uxJacketGroupBox.Visible = True

            Me.ActiveControl = uxCplAgencyDropDown

        End If

        ' A toggle that arrives while a load is still running does not restart that worker, so the
        ' grid keeps the result of the load already in progress.
        If _cplJacketsOrdersThread.IsBusy <> True Then

            ordersWaitingBar.Visible = True

            ordersWaitingBar.StartWaiting()

            ' Start the asynchronous operation.
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If

        If _cplJacketDocumentsThread.IsBusy <> True Then

            documentsWaitingBar.Visible = True

            documentsWaitingBar.StartWaiting()

            ' Start the asynchronous operation.
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Fills the agency drop-down from the GetAllSettlementAgencies call. On failure it shows a
    ''' message and leaves the drop-down unchanged, except for an unauthorized result, which clears
    ''' it.
    ''' </summary>
    Private Sub LoadSytatoValues()

        ' Only the email address is URI-escaped; the client and master IDs are appended as they
        ' are.
        Dim jResponse As String = CallBrariZaAPI(WebMethods.GETMethod, "Sytato/CPLJacket/GetAllSettlementAgencies?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString() & "&CCMasterID=" & ccMasterId, "")

        Dim tmpData As sytatoSettlementAgencyResponse = JsonConvert.DeserializeObject(Of sytatoSettlementAgencyResponse)(jResponse)

        If tmpData.success = True Then

            uxCplAgencyDropDown.DisplayMember = "agencyName"
            uxCplAgencyDropDown.ValueMember = "agencyID"

            ' A placeholder is added only when there is a choice to make. For example, three
            ' agencies give a list of four, with "-- Please Select --" (agencyID "-1") selected. A
            ' single agency is selected directly, and an empty list leaves nothing selected.
            If tmpData.settlementAgencyList.Count > 1 Then

                Dim ins As New sytatoSettlementAgency

                ins.agencyName = "-- Please Select --"
                ins.agencyID = CStr(-1)

                tmpData.settlementAgencyList.Insert(0, ins)
                uxCplAgencyDropDown.DataSource = tmpData.settlementAgencyList
                uxCplAgencyDropDown.SelectedIndex = 0
            Else


                uxCplAgencyDropDown.DataSource = tmpData.settlementAgencyList
                If tmpData.settlementAgencyList.Count > 0 Then uxCplAgencyDropDown.SelectedIndex = 0

            End If


        Else
            'There was a problem as evidenced by the success flag being false in the service result.

            'First, check to see if the error message has to do with authentication/authorization failure.


            'The login was incorrect
            If tmpData.ErrorMessage.ToLower = "unauthorized" Then
                ' The error text is lower-cased before the comparison, so "Unauthorized" in any
                ' case takes this branch.
                uxCplAgencyDropDown.DataSource = Nothing
                MsgBox("The credentials you have entered are invalid, please try again. If the problem continues, please contact our Agency Support Center at (844) 835-1200 or CustomerCare@Sytato.com", vbCritical, Me.Text)
            Else
                MsgBox(tmpData.ErrorMessage, vbCritical, Me.Text)
            End If



        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the CPL address text from either the CPL fields or the lender fields of entCcMaster
    ''' when the checkbox changes.
    ''' </summary>
    Private Sub uxUseCplName_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxUseCplName.ToggleStateChanged

        If (uxUseCplName.ToggleState = Enumerations.ToggleState.On) Then
            txtCPLAddress.Text = entCcMaster.CPLNAME + vbNewLine + MakeAddress(entCcMaster.CPLSTRET1, entCcMaster.CPLSTRET2, entCcMaster.CPLCITY, entCcMaster.CPLSTATE, entCcMaster.CPLZIP)
        Else
            txtCPLAddress.Text = entCcMaster.LENDNAME + vbNewLine + MakeAddress(entCcMaster.LENDSTRET1, entCcMaster.LENDSTRET2, entCcMaster.LENDCITY, entCcMaster.LENDSTATE, entCcMaster.LENDZIP)
        End If

    End Sub


    ''' <summary>
    ''' Runs on the worker thread, so it touches no controls; its only output is the docs field,
    ''' which RunWorkerCompleted binds to the grid.
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _cplJacketDocumentsThread.DoWork

        ' The cloud branch replaces the list, but the archive branch appends to it, so it starts
        ' from a new, empty one; the grid keeps the old one until RunWorkerCompleted.
        docs = New List(Of ccLink.tblDocument)

        If docsInCloud = True Then

            Using cc As New ccLink.TelteNexClient

                ' When docsInCloud is set, the service's list replaces docs entirely, and the
                ' service client is disposed when the Using block ends.
                docs = cc.GetCPLJacketDocumentsByCCMasterID(ccMasterId, clientId).ToList
            End Using
        Else


            Dim rootPath As String

            ' The folder path is built by plain concatenation, so args(2) needs a trailing
            ' separator for the archive folder to land inside it.
            rootPath = args(2) + "ARCHIVE DOCUMENTS\" + ValidFileName(args(1).Trim())

            If (Directory.Exists(rootPath)) Then

                Dim dir As DirectoryInfo
                Dim fileEntries As FileInfo()

                dir = New DirectoryInfo(rootPath)

                ' Only PDFs directly in the archive folder are listed; subfolders are not
                ' searched.
                fileEntries = dir.GetFiles("*.pdf")

                If (fileEntries.Count <> 0) Then


                    For Each fi As FileInfo In fileEntries

                        ' The type is chosen by a case-sensitive substring test on the full path,
                        ' and the tests run in the order CPL_, CSL_, Jacket_, Commitment_. The
                        ' first match wins, so "Jacket_CPL_1.pdf" is listed as CPL. Files that
                        ' match none of the tests are skipped.
                        If fi.FullName.Contains("CPL_") Then
                            Dim tmpDoc As New ccLink.tblDocument

                            tmpDoc.Active = True
                            ' Archive entries take both timestamps from the file's last write time
                            ' and carry DocumentID 0.
                            tmpDoc.CreatedDateTime = fi.LastWriteTime
                            tmpDoc.ModifiedDateTime = tmpDoc.CreatedDateTime
                            tmpDoc.DocType = "CPL"
                            tmpDoc.DocumentID = 0
                            tmpDoc.DocumentName = fi.Name
                            tmpDoc.FileSize = Convert.ToInt64(fi.Length)

                            docs.Add(tmpDoc)

                        ElseIf fi.FullName.Contains("CSL_") Then
                            Dim tmpDoc As New ccLink.tblDocument

                            tmpDoc.Active = True
                            tmpDoc.CreatedDateTime = fi.LastWriteTime
                            tmpDoc.ModifiedDateTime = tmpDoc.CreatedDateTime
                            tmpDoc.DocType = "CSL"
                            tmpDoc.DocumentID = 0
                            tmpDoc.DocumentName = fi.Name
                            tmpDoc.FileSize = Convert.ToInt64(fi.Length)

                            docs.Add(tmpDoc)

                        ElseIf fi.FullName.Contains("Jacket_") Then
                            Dim tmpDoc As New ccLink.tblDocument

                            tmpDoc.Active = True
                            tmpDoc.CreatedDateTime = fi.LastWriteTime
                            tmpDoc.ModifiedDateTime = tmpDoc.CreatedDateTime
                            tmpDoc.DocType = "PolicyJacket"
                            tmpDoc.DocumentID = 0
                            tmpDoc.DocumentName = fi.Name
                            tmpDoc.FileSize = Convert.ToInt64(fi.Length)

                            docs.Add(tmpDoc)

                        ElseIf fi.FullName.Contains("Commitment_") Then
                            Dim tmpDoc As New ccLink.tblDocument

                            tmpDoc.Active = True
                            tmpDoc.CreatedDateTime = fi.LastWriteTime
                            tmpDoc.ModifiedDateTime = tmpDoc.CreatedDateTime
                            tmpDoc.DocType = "Commitment"
                            tmpDoc.DocumentID = 0
                            tmpDoc.DocumentName = fi.Name
                            tmpDoc.FileSize = Convert.ToInt64(fi.Length)

                            docs.Add(tmpDoc)

                        End If


                    Next


                End If
            End If

        End If

        ' The list is sorted newest first by ModifiedDateTime; for archive entries this equals
        ' CreatedDateTime, which the grid sorts on.
        docs = (From d In docs Order By d.ModifiedDateTime Descending).ToList()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once DoWork finishes, so the grid and the waiting bar can be updated
    ''' here.
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketDocumentsThread.RunWorkerCompleted

        ' BeginUpdate and EndUpdate batch the sort, rebind and selection into a single redraw.
        uxDocumentsGridView.TableElement.BeginUpdate()

        uxDocumentsGridView.SortDescriptors.Clear()
        uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxDocumentsGridView.EnableSorting = True

        uxDocumentsGridView.DataSource = docs

        If docs.Count > 0 Then
            ' With the CreatedDateTime sort in place, row 0 is the newest document. An empty list
            ' has no row to select.
            uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        uxDocumentsGridView.TableElement.EndUpdate()


        ' Columns are sized after EndUpdate so they are measured against the newly bound rows.
        ResizeGridColumns(uxDocumentsGridView)

        documentsWaitingBar.StopWaiting()

        documentsWaitingBar.Visible = False

    End Sub

End Class
