' Lets the user list remittance files for a date range from a partner-specific web API, then
' submit the rows they check. btnList_Click empties the remittanceFiles cache, disables the
' buttons and starts _remittanceListThread. That worker posts a JSON request and returns a
' RemitFilesResponse, which RunWorkerCompleted binds to uxFilesList. btnSubmit_Click builds one
' RemittanceFile per checked row, from either rgMessage or uxFilesList, and hands the list to
' _submitremittancePartialThread through partialFiles. The handlers share dbEngine, args(2),
' ClientID, partner, policyDocs and remittanceFiles.
Imports welteTix.ccLink
Imports DTI
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

#Region "Buttons"
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' dbEngine is created on first use from args(2), and every DAL below receives that same
        ' engine together with args(2).
        If dbEngine Is Nothing Then
            dbEngine = New DbRoutines
            dbEngine.InitializeCodebase(args(2))
        End If

        Dim lstFiles As New List(Of RemittanceFile)

        ' Which grid is read depends on whether rgMessage is visible, and the list handler hides
        ' it whenever it shows files. Both branches fill partialFiles and start the same worker;
        ' they differ only in the waiting bar they show.
        If rgMessage.Visible Then
            For Each gridRow As GridViewRowInfo In rgMessage.Rows
                ' Only rows whose first cell holds True are taken, and unchecked rows are skipped
                ' entirely.
                If gridRow.Cells(0).Value = True Then
                    ' DirectCast needs the grid to be bound to ExportExcel items, or it throws
                    ' InvalidCastException.
                    Dim row = DirectCast(gridRow.DataBoundItem, ExportExcel)
                    ' A file already in remittanceFiles with the same FileNo is reused as it is,
                    ' with no database reads, and the first match wins if there are several.
                    ' Because btnList_Click resets remittanceFiles to an empty list, this path
                    ' finds nothing unless other code has filled the cache since.
                    If remittanceFiles IsNot Nothing AndAlso remittanceFiles.Where(Function(i) i.FileNo = row.FileNo).Count > 0 Then
                        lstFiles.Add(remittanceFiles.Where(Function(i) i.FileNo = row.FileNo).FirstOrDefault)
                    Else
                        ' Otherwise the file is built from the database: lender and owner policies
                        ' and all endorsements, each keyed by FileNo.
                        Dim lenderPolicy = New TiLendersDAL(args(2), dbEngine).GetRecord(row.FileNo)
                        Dim ownerPolicy = New TiOwnersDAL(args(2), dbEngine).GetRecord(row.FileNo)
                        Dim endorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(row.FileNo)
                        Dim master = New CcMasterDAL(args(2), dbEngine).GetRecord(row.FileNo)

                        Dim file As New RemittanceFile
                        file.ccMasterID = row.ccMasterID
                        file.ClientID = ClientID

                        Dim filteredEndrosements As New List(Of TIENDORSEMENT)
                        ' Endorsements are kept per policy only when that policy exists and has a
                        ' nonzero premium. For example, lender PREMIUM 500 and owner PREMIUM 0
                        ' keep only the POLICYCD "L" rows. When both are Nothing or 0, the list is
                        ' empty but never Nothing.
                        If lenderPolicy IsNot Nothing AndAlso endorsements IsNot Nothing Then
                            If lenderPolicy.PREMIUM IsNot Nothing AndAlso lenderPolicy.PREMIUM <> 0 Then
                                filteredEndrosements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "L").ToList)
                            End If
                        End If

                        If ownerPolicy IsNot Nothing AndAlso endorsements IsNot Nothing Then
                            If ownerPolicy.PREMIUM IsNot Nothing AndAlso ownerPolicy.PREMIUM <> 0 Then
                                filteredEndrosements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "O").ToList)
                            End If
                        End If

                        file.endorsements = filteredEndrosements
                        file.lenderPolicy = lenderPolicy
                        file.ownerPolicy = ownerPolicy
                        file.FileNo = row.FileNo
                        ' The amounts come from the grid row, not the database: RemitAmount goes
                        ' to TotalRemitAmount and TotalPremium goes to NetAmount.
                        file.TotalRemitAmount = row.RemitAmount
                        file.NetAmount = row.TotalPremium

                        ' policyDocs pairs a FileNo with its documents. Only the first pair for
                        ' this file is used, and only the DocumentId values are carried. With no
                        ' pair, file.documents stays unset.
                        If policyDocs IsNot Nothing Then
                            Dim documents = policyDocs.Where(Function(i) i.Item1 = file.FileNo).Select(Function(i) i.Item2).FirstOrDefault

                            If documents IsNot Nothing Then
                                file.documents = documents.Select(Function(i) i.DocumentId).ToList
                            End If
                        End If

                        ' The legal description and exception texts are filled only for WestCor.
                        ' Property number 1 supplies the PROPIDENT that the legal parcel must
                        ' match.
                        If partner = "WestCor" Then
                            Dim Property1 = New PropertyDAL(args(2), dbEngine).GetRecord(row.FileNo, 1)
                            Dim parcels = New ParcelDAL(args(2), dbEngine).GetParcels(row.FileNo)

                            ' SingleOrDefault throws if the first property has more than one
                            ' legal ("LGL") parcel. When there is no match, LegalDesc stays unset.
                            Dim parcel = parcels.Where(Function(p) p.PROPID = Property1.PROPIDENT AndAlso p.TYPECODE = "LGL").Select(Function(p) p).SingleOrDefault
                            If parcel IsNot Nothing Then
                                file.LegalDesc = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If

                            ' Exception text lives on the "LE" (lender) and "OE" (owner) parcels
                            ' that the WestCor import saves. Only the first match is taken.
                            parcel = parcels.Where(Function(p) p.TYPECODE = "LE" And p.PARCELID = 0).Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                file.LenderExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If

                            parcel = parcels.Where(Function(p) p.TYPECODE = "OE" And p.PARCELID = 0).Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                file.OwnerExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If
                        End If

                        ' Each built file is added in grid order, so partialFiles follows the
                        ' order of the checked rows.
                        lstFiles.Add(file)
                    End If
                End If
            Next

            ' With nothing checked, only a warning is shown and no worker starts. Disabling the
            ' buttons first keeps a second click from calling RunWorkerAsync on a busy worker,
            ' which would throw InvalidOperationException.
            If lstFiles.Count > 0 Then
                SetButtons(False)
                partialFiles = lstFiles
                ResultWaitingBar.StartWaiting()
                ResultWaitingBar.Visible = True
                _submitremittancePartialThread.RunWorkerAsync()
            Else
                MsgBox("Please select files to Remit", MsgBoxStyle.Exclamation, "Remittance")
            End If
        Else
            ' Same construction as the rgMessage branch, except that documents are attached only
            ' when partner is WestCor.
            For Each gridRow As GridViewRowInfo In uxFilesList.Rows
                ' The cast happens before the checkbox test, so every row in uxFilesList, checked
                ' or not, must be bound to an ExportExcel item.
                Dim row = DirectCast(gridRow.DataBoundItem, ExportExcel)

                If gridRow.Cells(0).Value = True Then
                    If remittanceFiles IsNot Nothing AndAlso remittanceFiles.Where(Function(i) i.FileNo = row.FileNo).Count > 0 Then
                        lstFiles.Add(remittanceFiles.Where(Function(i) i.FileNo = row.FileNo).FirstOrDefault)
                    Else
                        Dim lenderPolicy = New TiLendersDAL(args(2), dbEngine).GetRecord(row.FileNo)
                        Dim ownerPolicy = New TiOwnersDAL(args(2), dbEngine).GetRecord(row.FileNo)
                        Dim endorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(row.FileNo)
                        Dim master = New CcMasterDAL(args(2), dbEngine).GetRecord(row.FileNo)

                        Dim file As New RemittanceFile
                        file.ccMasterID = row.ccMasterID
                        file.ClientID = ClientID

                        Dim filteredEndrosements As New List(Of TIENDORSEMENT)
                        If lenderPolicy IsNot Nothing AndAlso endorsements IsNot Nothing Then
                            If lenderPolicy.PREMIUM IsNot Nothing AndAlso lenderPolicy.PREMIUM <> 0 Then
                                filteredEndrosements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "L").ToList)
                            End If
                        End If

                        If ownerPolicy IsNot Nothing AndAlso endorsements IsNot Nothing Then
                            If ownerPolicy.PREMIUM IsNot Nothing AndAlso ownerPolicy.PREMIUM <> 0 Then
                                filteredEndrosements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "O").ToList)
                            End If
                        End If

                        file.endorsements = filteredEndrosements
                        file.lenderPolicy = lenderPolicy
                        file.ownerPolicy = ownerPolicy
                        file.FileNo = row.FileNo
                        file.TotalRemitAmount = row.RemitAmount
                        file.NetAmount = row.TotalPremium

                        If partner = "WestCor" Then
                            Dim documents = policyDocs.Where(Function(i) i.Item1 = file.FileNo).Select(Function(i) i.Item2).FirstOrDefault

                            If documents IsNot Nothing Then
                                file.documents = documents.Select(Function(i) i.DocumentId).ToList
                            End If
                        End If

                        If partner = "WestCor" Then
                            Dim Property1 = New PropertyDAL(args(2), dbEngine).GetRecord(row.FileNo, 1)
                            Dim parcels = New ParcelDAL(args(2), dbEngine).GetParcels(row.FileNo)

                            Dim parcel = parcels.Where(Function(p) p.PROPID = Property1.PROPIDENT AndAlso p.TYPECODE = "LGL").Select(Function(p) p).SingleOrDefault
                            If parcel IsNot Nothing Then
                                file.LegalDesc = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If

                            parcel = parcels.Where(Function(p) p.TYPECODE = "LE" And p.PARCELID = 0).Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                file.LenderExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If

                            parcel = parcels.Where(Function(p) p.TYPECODE = "OE" And p.PARCELID = 0).Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                file.OwnerExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If
                        End If

                        lstFiles.Add(file)
                    End If
                End If
            Next

            ' Same hand-off as above, but progress is shown on uxFilesWaitingBar.
            If lstFiles.Count > 0 Then
                SetButtons(False)
                partialFiles = lstFiles
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                _submitremittancePartialThread.RunWorkerAsync()
            Else
                MsgBox("Please select files to Remit", MsgBoxStyle.Exclamation, "Remittance")
            End If
        End If
    End Sub

    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        ' Clearing the cache here means every file submitted after a new listing is rebuilt from
        ' the database.
        remittanceFiles = New List(Of RemittanceFile)
        ' The worker starts only when the from date is on or before the to date. A from date of
        ' the 5th with a to date of the 1st sends no request and shows no message.
        If uxFromDate.Value <= uxToDate.Value Then
            SetButtons(False)
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            _remittanceListThread.RunWorkerAsync()
        End If

        ' btnSubmit becomes visible whether or not a listing was started.
        btnSubmit.Visible = True

    End Sub
    ''' <summary>
    ''' This runs on a background thread, so the date pickers are read through Me.Invoke, which runs
    ''' each lambda on the UI thread and returns its value.
    ''' </summary>
    Private Sub _remittanceListThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _remittanceListThread.DoWork
        Try
            Dim newReq As New RemittanceFileListRequest
            newReq.FromDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxFromDate.Value)))
            newReq.ToDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxToDate.Value)))
            newReq.ClientID = ClientID
            newReq.partner = partner


            Dim result = String.Empty
            ' The endpoint is chosen by partner. For any partner other than JALROVIO and WestCor,
            ' result stays empty and deserializes to Nothing, which the completed handler reports
            ' as a load error.
            If partner = "JALROVIO" Then
                ' The request object is serialized to JSON and POSTed. Only the route differs
                ' between partners.
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\JALROVIOGetRemittanceFiles", JsonConvert.SerializeObject(newReq))
            ElseIf partner = "WestCor" Then
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\WestCorGetRemittanceFiles", JsonConvert.SerializeObject(newReq))
            End If

            ' A response body that Json.NET cannot parse throws here, and that exception reaches
            ' the completed handler as e.Error.
            e.Result = JsonConvert.DeserializeObject(Of RemitFilesResponse)(result)
        Catch ex As Exception
            ' The bare Throw rethrows with the original stack. BackgroundWorker catches the
            ' exception and hands it to RunWorkerCompleted as e.Error instead of crashing the
            ' thread.
            Throw
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' All six buttons are toggled together: off before a worker starts, and back on when the list
    ''' worker completes.
    ''' </summary>
    Private Sub SetButtons(enable As Boolean)
        btnCredentials.Enabled = enable
        btnExport.Enabled = enable
        btnList.Enabled = enable
        btnRemittanceHistory.Enabled = enable
        btnReview.Enabled = enable
        btnSubmit.Enabled = enable
    End Sub

    ''' <summary>
    ''' This runs on the UI thread. e.Error must be tested first, because reading e.Result after the
    ''' worker threw raises TargetInvocationException. e.Result is typed Object, so success, files
    ''' and ErrorMessage are resolved by late binding at run time.
    ''' </summary>
    Private Sub _remittanceListThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _remittanceListThread.RunWorkerCompleted
        SetButtons(True)
        ' There are five outcomes: an error raised in the worker (shown with its message), no
        ' result (call failed), success with files (show the list and
        ' hide the review grid), success without files (clear the grid), and failure with the
        ' server's ErrorMessage.
        If e.Error IsNot Nothing Then
            MessageBox.Show("Error loading Remittance files list" & vbNewLine & e.Error.Message)
        ElseIf e.Result Is Nothing Then
            MessageBox.Show("Error loading Remittance files list")
        ElseIf e.Result.success = True AndAlso e.Result.files IsNot Nothing Then
            ' Showing the list hides rgMessage, so the next Submit reads its checked rows from
            ' uxFilesList.
            SetDataSource(e.Result.files, uxFilesList, True)
            uxFilesList.Visible = True
            btnReview.Visible = True
            rgMessage.Visible = False
        ElseIf e.Result.success = True AndAlso e.Result.files Is Nothing Then
            uxFilesList.DataSource = Nothing
            MessageBox.Show("No files found")
        Else
            MessageBox.Show("Error loading Remittance files list" & vbNewLine & e.Result.ErrorMessage)
        End If
        ' The waiting bar is stopped and hidden in every outcome, including errors.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

End Class
