' Loads, shows and submits one escrow file's data on a form, using background workers that chain
' from the lenders/underwriters load. When that load completes, it fills the branch, underwriter
' and document-type lists, then starts three workers at once: transaction history, saved documents
' and transaction XML generation. Their completion order is not fixed. The saved-documents list
' _docs is shared by two document grids, and the history completion patches dates and types into
' it. SEModel is set only when XML generation completes and is read later by the submit worker, so
' submitting needs that step to have finished.
Imports System.ComponentModel
Imports System.IO
Imports Spire.Pdf
Imports System.Runtime.Serialization.Json
Imports welteTix.Classes.SafeEscrowModel
Imports System.Xml
Imports System.IO.IsolatedStorage
Imports welteTix.Classes
Imports System.Xml.Serialization
Imports dalreZa
Imports Newtonsoft.Json
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Partial Public Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Only the DocName column gets a file-type icon. Every other cell has its image settings reset
    ''' to local defaults, because Telerik reuses cell elements between columns while scrolling and
    ''' an icon could otherwise show up in the wrong column.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If (e.Column.Name = "DocName") Then
            ' Path.GetExtension returns the extension with its dot, or an empty string when there
            ' is none. For example, "deed.pdf" gives ".pdf", while "README" gives "", which the
            ' next step turns into ".". All extensionless files then share one icon key.
            Dim extension As String = Path.GetExtension(e.CellElement.Text)
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If

            ' The ImageList caches icons by extension, so the shell icon lookup runs once for each
            ' extension rather than once for each cell paint.
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
            End If

            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(extension)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub
    ''' <summary>
    ''' This runs on a worker thread and replaces _docs wholesale. The completed handler binds the
    ''' result to both document grids. args(2) is also the base folder for the CHECK WORKUP and
    ''' Archive Documents paths below.
    ''' </summary>
    Private Sub _savedDocumentsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim(), docsInCloud, Nothing)
    End Sub
    ''' <summary>
    ''' Both grids are bound to the same _docs list, so an edit to a document object shows in each
    ''' grid. Setting DataSource to Nothing first forces a rebind even when the list reference is
    ''' unchanged.
    ''' </summary>
    Private Sub _savedDocumentsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        Me.uxAttachDocumentsGridView.SortDescriptors.Clear()
        Me.uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' ChildRows(0) exists only when there is at least one document, so the first-row selection
        ' is guarded by the count.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        uxDocs.TableElement.BeginUpdate()
        Me.uxDocs.SortDescriptors.Clear()
        Me.uxDocs.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxDocs.EnableSorting = True
        uxDocs.DataSource = Nothing
        uxDocs.DataSource = _docs
        If _docs.Count > 0 Then
            uxDocs.ChildRows(0).IsCurrent = True
        End If
        uxDocs.TableElement.EndUpdate()

        uxDocsWaitingBar.StopWaiting()
        uxDocsWaitingBar.Visible = False
    End Sub
    ''' <summary>
    ''' Exceptions from the API call or from deserialization are not caught here. They reach the
    ''' completed handler through e.Error.
    ''' </summary>
    Private Sub _LoadLendersUWThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _LoadLendersUWThread.DoWork
        Dim r As New TransactionRequest()
        r.ClientID = clientId
        r.ccMasterid = ccMasterId
        r.emailID = creds.userName

        Dim response As LendersUnderwritersResponse = JsonConvert.DeserializeObject(Of LendersUnderwritersResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/GetLendersUnderWriters", JsonConvert.SerializeObject(r)))

        e.Result = response
    End Sub
    Private Sub _LoadLendersUWThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _LoadLendersUWThread.RunWorkerCompleted
        GridWaitingBar.StopWaiting()

        ' On an error or an empty result the handler returns early. History, saved documents and
        ' XML generation are then never started, and the form stays without them.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "SafeEscrow")
            Return
        End If

        If e.Result Is Nothing Then
            MsgBox("No response")
            Return
        End If

        Dim response As LendersUnderwritersResponse
        response = e.Result

        If response.success Then
            branches = response

            Try
                ' Each branch name appears once in the list, because Distinct runs after the
                ' branch names are projected. Several Branches entries with the same Branch
                ' produce one choice.
                uxBranch.DataSource = response.Branches.Select(Function(i)
                                                                   Return i.Branch
                                                               End Function).ToList().Distinct()

                ' When the file already has a branch, that branch and its underwriter are
                ' preselected and the branch list is locked. fileUnderwriter is kept in a field as
                ' well.
                If Not String.IsNullOrEmpty(response.fileBranch) Then
                    fileUnderwriter = response.fileUnderwriter

                    uxBranch.SelectedValue = response.fileBranch
                    uxBranch.Enabled = False

                    uxUnderwriter.SelectedValue = fileUnderwriter
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Both document grids draw their DocumentType combo choices from the same service
            ' list.
            DirectCast(uxAttachDocumentsGridView.Columns("DocumentType"), GridViewComboBoxColumn).DataSource = response.DocumentTypes
            DirectCast(uxDocs.Columns("DocumentType"), GridViewComboBoxColumn).DataSource = response.DocumentTypes
        Else
            ' A failed response disables submitting, uploading and actions. Execution still falls
            ' through, so the three loaders below are still started.
            MsgBox("Error loading underwriters -" & response.ErrorMessage, MsgBoxStyle.Critical, "SafeEscrow")
            btnSubmit.Enabled = False
            btnUploadDocs.Enabled = False
            btnActionSubmit.Enabled = False
        End If

        uxHoldsWaitingBar.Visible = True
        uxHoldsWaitingBar.StartWaiting()
        uxExceptionsWaitingBar.Visible = True
        uxExceptionsWaitingBar.StartWaiting()
        uxOrderswaitingBar.Visible = True
        uxOrderswaitingBar.StartWaiting()
        ' The three workers run concurrently. Each completed handler stops its own waiting bars.
        _OrderDetailsThread.RunWorkerAsync()

        uxDocsWaitingBar.StartWaiting()
        uxDocsWaitingBar.Visible = True
        _savedDocumentsThread.RunWorkerAsync()
        Text = "Safe Escrow - " + args(1)

        GridWaitingBar.StartWaiting()
        GridWaitingBar.Visible = True
        _GenerateXMLThread.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Errors are caught and shown here, so e.Result stays Nothing and the completed handler leaves
    ''' the grids and tabs unchanged.
    ''' </summary>
    Private Sub _OrderDetailsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _OrderDetailsThread.DoWork
        Dim request As TransactionRequest = req
        request.ccMasterid = ccMasterId
        request.ClientID = clientId
        request.emailID = creds.userName

        Dim _history As String = String.Empty
        Try

            _history = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/Transaction/History", JsonConvert.SerializeObject(req))
            e.Result = JsonConvert.DeserializeObject(Of TransactionHistory)(_history)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub
    Private Sub _OrderDetailsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _OrderDetailsThread.RunWorkerCompleted
        Try
            ' The waiting bars stop in every case. The tabs change only when a history result
            ' arrives; if the fetch fails, the grids stay as they were.
            uxHoldsWaitingBar.StopWaiting()
            uxHoldsWaitingBar.Visible = False
            uxExceptionsWaitingBar.StopWaiting()
            uxExceptionsWaitingBar.Visible = False
            uxOrderswaitingBar.StopWaiting()
            uxOrderswaitingBar.Visible = False

            If e.Result IsNot Nothing Then
                Dim result As TransactionHistory = e.Result
                uxSafeEscrowOrders.DataSource = result.history

                If result.Docs IsNot Nothing AndAlso result.Docs.Count > 0 Then
                    For Each doc In result.Docs
                        ' Date and type from the service are copied onto the saved document whose
                        ' DocumentId matches Old_DocID. Documents with no match keep their
                        ' values.
                        Dim saveDocument As AttachDocuments = _docs.Where(Function(x)
                                                                              Return x.DocumentId = doc.Old_DocID
                                                                          End Function).FirstOrDefault()
                        If (saveDocument IsNot Nothing) Then
                            saveDocument.DocumentDate = doc.DocDate
                            saveDocument.DocumentType = doc.DocType
                        End If
                    Next
                End If

                ' The grid is rebound so that the patched dates and types appear.
                ' uxAttachDocumentsGridView is not rebound here.
                uxDocs.DataSource = Nothing
                uxDocs.DataSource = _docs

                lblFundsRelease.Text = result.ReleaseFunds
                lblFundsRelease.Visible = True

                ' A non-empty history hides the submit controls and opens the history tab. Without
                ' history, the transaction tab is shown and history is hidden.
                If result.history IsNot Nothing AndAlso result.history.Count > 0 Then
                    btnSubmit.Visible = False
                    ckSubmitFinalLedger.Visible = False
                    rpHistory.Enabled = True
                    RadPageView1.SelectedPage = rpHistory

                    ' Each of the exceptions and holds panels shows one of three states: the rows,
                    ' a black "none" message, or a red error message with the service's text. The
                    ' hold-release buttons are visible only when holds exist.
                    If result.exceptions.success Then
                        If result.exceptions.gbu.Count > 0 Then
                            uxExceptionsGrid.DataSource = result.exceptions.gbu
                            uxExceptionsGrid.TableElement.Text = String.Empty
                        Else
                            uxExceptionsGrid.DataSource = Nothing
                            uxExceptionsGrid.TableElement.Text = "No Exceptions"

                            uxExceptionsGrid.TableElement.ForeColor = Color.Black
                        End If
                    Else
                        uxExceptionsGrid.TableElement.ForeColor = Color.Red
                        uxExceptionsGrid.TableElement.Text = "Error getting Exceptions: " & result.exceptions.ErrorMessage
                    End If

                    If result.holds.success Then
                        If result.holds.holds IsNot Nothing AndAlso result.holds.holds.Count > 0 Then
                            uxHoldsGrid.DataSource = result.holds.holds
                            uxHoldsGrid.TableElement.Text = String.Empty
                            btnReleaseHold.Visible = True
                            btnReleaseAllHolds.Visible = True
                        Else
                            uxHoldsGrid.DataSource = Nothing
                            uxHoldsGrid.TableElement.Text = "No Holds found"

                            uxHoldsGrid.TableElement.ForeColor = Color.Black
                            btnReleaseHold.Visible = False
                            btnReleaseAllHolds.Visible = False
                        End If
                    Else
                        uxHoldsGrid.TableElement.ForeColor = Color.Red
                        uxHoldsGrid.TableElement.Text = "Error getting holds: " & result.holds.ErrorMessage
                        btnReleaseHold.Visible = False
                        btnReleaseAllHolds.Visible = False
                    End If
                Else
                    ' Submit is shown only if XML generation has already produced SEModel. If it
                    ' completes later, the button keeps its current visibility.
                    If SEModel IsNot Nothing Then
                        btnSubmit.Visible = True
                    End If
                    rpHistory.Visible = False
                    RadPageView1.SelectedPage = rpTransaction
                    rpHistory.Enabled = False

                End If

                ' Item1 carries the action code as the value and Item2 the label that is
                ' displayed. GetActions builds these pairs.
                uxAvailableActions.DisplayMember = "Item2"
                uxAvailableActions.ValueMember = "Item1"
                uxAvailableActions.DataSource = GetActions(result.AvailableActions)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Maps service action codes to display labels, keeping their order. Unknown codes are dropped
    ''' and a Nothing list gives an empty list. For example, {"GetLedger","Foo","Update"} yields
    ''' ("GetLedger","Get Ledger") and ("Update","Update Transaction").
    ''' </summary>
    Private Function GetActions(actions As List(Of String)) As List(Of Tuple(Of String, String))
        Dim list As New List(Of Tuple(Of String, String))

        If actions Is Nothing Then
            Return list
        End If

        For Each item In actions
            If item = "RequestPrintableChecks" Then
                list.Add(New Tuple(Of String, String)(item, "Print Checks"))
            ElseIf item = "GetLedger" Then
                list.Add(New Tuple(Of String, String)(item, "Get Ledger"))
            ElseIf item = "CancelTransaction" Then
                list.Add(New Tuple(Of String, String)(item, "Cancel Transaction"))
            ElseIf item = "RequestReleaseFunds" Then
                list.Add(New Tuple(Of String, String)(item, "Release Funds"))
            ElseIf item = "Update" Then
                list.Add(New Tuple(Of String, String)(item, "Update Transaction"))
            End If
        Next

        Return list
    End Function
    ''' <summary>
    ''' Errors are shown here and leave e.Result Nothing, which the completed handler treats as
    ''' already reported. The branch and underwriter are read from the combo boxes' SelectedItem, so
    ''' each must have a selection, or the exception lands in this Catch.
    ''' </summary>
    Private Sub _SubmitThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _SubmitThread.DoWork
        Try
            SEModel.Action = "Create"

            SEModel.Lender = ccMaster.LENDNAME
            SEModel.Underwriter = uxUnderwriter.SelectedItem.Text
            SEModel.BranchName = uxBranch.SelectedItem.Text

            Dim request As TransactionRequest = req
            request.ccMasterid = ccMasterId
            request.ClientID = clientId
            request.emailID = creds.userName
            request.Branch = uxBranch.SelectedItem.Text
            ' SEModel is serialized, and an empty self-closing TransactionId element is removed
            ' from the text, so the posted XML carries no TransactionId element for a new
            ' transaction.
            request.XML = Classes.SafeEscrow.SerializeObj(SEModel).Replace("<TransactionId />", "")

            Dim _res As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/Transaction", JsonConvert.SerializeObject(req))
            e.Result = JsonConvert.DeserializeObject(Of Response)(_res)
        Catch ex As Exception
            MsgBox("Error Creating Transaction -" + ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' The waiting bar and buttons are reset whatever the outcome. On success the history loader is
    ''' restarted to show the new transaction.
    ''' </summary>
    Private Sub _SubmitThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _SubmitThread.RunWorkerCompleted
        Dim result As Response = e.Result

        If result Is Nothing Then
            ' The worker has already shown the error message.
        ElseIf Not result.success Then
            MsgBox(result.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Order Submitted Successfully", MsgBoxStyle.Information, "New Order")
            RadPageView1.SelectedPage = rpHistory
            rpHistory.Enabled = True
            uxHoldsWaitingBar.Visible = True
            uxHoldsWaitingBar.StartWaiting()
            uxExceptionsWaitingBar.Visible = True
            uxExceptionsWaitingBar.StartWaiting()
            uxOrderswaitingBar.Visible = True
            uxOrderswaitingBar.StartWaiting()
            ' RunWorkerAsync throws while a BackgroundWorker is still busy, so the restart is
            ' skipped if a history load is already running.
            If Not _OrderDetailsThread.IsBusy Then _OrderDetailsThread.RunWorkerAsync()
        End If

        GridWaitingBar.StopWaiting()
        GridWaitingBar.Visible = False
        btnSubmit.Enabled = True
        btnActionSubmit.Enabled = True
    End Sub
    ''' <summary>
    ''' The input file is args(2)\CHECK WORKUP\&lt;cleaned args(1)&gt;.DAT. For example, args(2)
    ''' "C:\Files" and args(1) " 123 " give C:\Files\CHECK WORKUP\123.DAT, if ValidFileName leaves
    ''' "123" unchanged. A failure sets e.Result to the message string rather than a Transaction.
    ''' </summary>
    Private Sub _GenerateXMLThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _GenerateXMLThread.DoWork
        Try
            Dim se As New welteTix.Classes.SafeEscrow()
            se.args = args
            se.dbEngine = dbEngine
            e.Result = se.GenerateXML(args(2) & "\CHECK WORKUP\" & HelperFunctions.ValidFileName(args(1).Trim()) & ".DAT", ccMaster, ccMasterId, creds.userName)
        Catch ex As Exception
            e.Result = ex.Message
        End Try
    End Sub
    Private Sub _GenerateXMLThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _GenerateXMLThread.RunWorkerCompleted
        GridWaitingBar.StopWaiting()
        GridWaitingBar.Visible = False

        If e.Result IsNot Nothing Then
            ' Any result that is not exactly a Transaction, such as the error string set by the
            ' worker, is shown as a message and the form is closed.
            If e.Result.GetType() IsNot GetType(Classes.SafeEscrowModel.Transaction) Then
                MsgBox(e.Result, MsgBoxStyle.Critical, Me.Text)
                Me.Close()
                Return
            End If

            SEModel = e.Result
            SEModel.AgencyEIN = credsCollab.Credential.APIKey

            ' Disbursements are grouped by ExternalId, and only groups with more than one entry
            ' are kept. ExternalIds A, B, A give one group, "A".
            Dim payees = SEModel.Disbursements.GroupBy(Function(i)
                                                           Return i.ExternalId
                                                       End Function).Where(Function(x)
                                                                               Return x.Count > 1
                                                                           End Function).Select(Function(k)
                                                                                                    Return k
                                                                                                End Function).ToList()

            Try
                If payees IsNot Nothing AndAlso payees.Count > 0 Then
                    Dim ids As String = String.Empty

                    ' The message lists each duplicated ID followed by a comma, so "A" appears as
                    ' "A,". When duplicates exist, the disbursements grid is left unbound.
                    For Each item In payees
                        ids += item.Key + ","
                    Next

                    MsgBox("Error: Duplicate items for ID " + ids + ". Please contact Closers' Choice", MsgBoxStyle.Critical, Me.Text)
                Else
                    ' SEModel.Disbursements is replaced by the list sorted by Payee, so the grid
                    ' and the later submission both use that order.
                    SEModel.Disbursements = SEModel.Disbursements.OrderBy(Function(i)
                                                                              Return i.Payee
                                                                          End Function).ToList()
                    uxDisbursements.DataSource = SEModel.Disbursements
                End If
            Catch ex As Exception
                MsgBox("Disbursements " & ex.Message)
            End Try

            ' Receipts have their own Try, so a failure with disbursements does not stop receipts
            ' from loading, and the reverse holds too.
            Try
                SEModel.Receipts = SEModel.Receipts.OrderBy(Function(i)
                                                                Return i.Payee
                                                            End Function).ToList()
                uxReceipts.DataSource = SEModel.Receipts
                uxReceipts.GroupDescriptors.Clear()
            Catch ex As Exception
                MsgBox("Receipts" & ex.Message)
            End Try
        Else
            ' A Nothing result hides Submit, because there is no model to submit.
            btnSubmit.Visible = False
            MsgBox("Error generating Disbursements and Receipts", MsgBoxStyle.Critical, "SafeEscrow")
        End If

    End Sub
    ''' <summary>
    ''' The dialog opens in the file's Archive Documents folder. The chosen files are handled by
    ''' OpenFileDialog2_FileOk.
    ''' </summary>
    Private Sub btnUploadDocs_Click(sender As Object, e As EventArgs) Handles btnUploadDocs.Click
        HelperFunctions.DocumentsBrowse(OpenFileDialog2, Path.Combine(args(2), "Archive Documents", HelperFunctions.ValidFileName(args(1).Trim())))
    End Sub
    Private Sub OpenFileDialog2_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog2.FileOk
        ' _docs is replaced by the helper's result, and only uxDocs is rebound below. The first
        ' row is selected only when the list is non-empty.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog2, _docs)

        uxDocs.AutoGenerateColumns = False
        uxDocs.DataSource = Nothing
        uxDocs.DataSource = _docs
        If _docs.Count > 0 Then
            uxDocs.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxDocs)
    End Sub
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The folder is the same as the one btnUploadDocs uses. Selections go to
        ' OpenFileDialog1_FileOk, which refreshes the attach-documents grid.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, Path.Combine(args(2), "Archive Documents", HelperFunctions.ValidFileName(args(1).Trim())))
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' This mirrors OpenFileDialog2_FileOk, but only uxAttachDocumentsGridView is rebound and
        ' resized.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

End Class
