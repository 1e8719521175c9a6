' Sets up a lien search order form and manages its document grids. On Load it applies
' partner-specific visibility, reads date offsets from an Options.xml derived from args(2),
' fetches the order record through CcMasterDAL, starts two background workers, fills the party and
' underwriter fields, then calls SetupPartnerScreen. The document handlers treat _docs as the
' attached-documents grid's data source: the file dialog and a background worker each replace the
' list and then rebind the grid. Command-cell clicks on the lien search grid go to view, cancel or
' add actions by column name. Errors at each stage are shown in a message box and not rethrown, so
' later stages can still run.
Imports System.Xml
Imports System.ComponentModel
Imports Telerik.WinControls.UI

Partial Public Class EPRSurvey
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Nested Try blocks isolate failures. A bad Options.xml keeps the default offsets, and a
    ''' failed record fill still reaches SetupPartnerScreen; only an error outside those blocks
    ''' skips it.
    ''' </summary>
    Private Sub EPRSurvey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                Me.PictureBox1.Image = logo
                ' The caption shows the partner name and the trimmed args(1), which is also used
                ' below as the record key and the document folder name.
                Me.Text = "Services Gateway - Lien Search (" & partner & ") - " & args(1).Trim
                btnCredentials.Visible = credsCollab IsNot Nothing
                Me.ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                ''PRODUCT TYPE
                Select Case partner
                    ' Only these partner names show the documents panel and the video element.
                    ' Elite Property Research also relabels the order button, and any other
                    ' partner hides both.
                    Case "PDR", "ILS", "Integrity Lien Search", "EntrustPropertyResearch", "ClearChoice", "TargetLien", "AbramowitzPropertyResearch"
                        Me.pnlDocuments.Visible = True
                        Me.uxVideo.Visibility = Telerik.WinControls.ElementVisibility.Visible
                    Case "Elite Property Research"
                        uxGetLienSearchButton.Text = "Get Product"
                        Me.uxVideo.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                        Me.pnlDocuments.Visible = False
                    Case Else
                        Me.uxVideo.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                        Me.pnlDocuments.Visible = False
                End Select

                uxUserLabel.Text = "Closers' Link User:"

                uxUser.Text = creds.userName
                uxDocsInCloud.Text = docsInCloud.ToString
                ' The cloud document count is written to its label but the label, its caption and
                ' the separator are all hidden.
                uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Hidden

                ' This branches on the visibility set from credsCollab above, so the partner login
                ' name is read only in the Else branch.
                If Not btnCredentials.Visible Then
                    uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                    uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                    uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If


                ' These are day counts used when the options file gives no usable value. A close
                ' date is pulled back by closeDateOffset, and with no close date the need-by date
                ' is today plus dueDateOffset.
                Dim closeDateOffset As Integer = 3
                Dim dueDateOffset As Integer = 5

                Dim doc As New XmlDocument
                Try
                    ' Drops the last six characters of args(2) and appends "\Options.xml". If args(2)
                    ' is shorter than six characters, Substring throws, the message is shown and the
                    ' default offsets are kept.
                    doc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) + "\Options.xml")

                    Dim node As XmlNode

                    node = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                    ' A missing node, "0" or empty text keeps the default. Non-numeric text makes CInt
                    ' throw, which shows the message and keeps the remaining defaults.
                    If node IsNot Nothing AndAlso node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        closeDateOffset = CInt(node.InnerText)
                    End If
                    node = Nothing

                    node = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                    If node IsNot Nothing AndAlso node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        dueDateOffset = CInt(node.InnerText)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                Dim dal As New CcMasterDAL(args(2), dbEngine)
                entCcMaster = dal.GetRecord(args(1).Trim)

                If entCcMaster IsNot Nothing Then
                    ' With the default offset of 3, a close date on the 20th gives a need-by date
                    ' of the 17th. A missing record or a null CLOSEDATE falls back to now plus
                    ' dueDateOffset, for example 5 days.
                    If entCcMaster.CLOSEDATE.HasValue Then
                        Dim date1 As Date = entCcMaster.CLOSEDATE.Value
                        Me.uxNeedByDatePicker.Value = date1.AddDays(0 - closeDateOffset)
                    Else
                        Me.uxNeedByDatePicker.Value = Now.AddDays(dueDateOffset)
                    End If
                Else
                    Me.uxNeedByDatePicker.Value = Now.AddDays(dueDateOffset)
                End If

                Try

                    ' The IsBusy checks keep RunWorkerAsync from throwing
                    ' InvalidOperationException on a worker that is still running. Both workers
                    ' start before the fields are filled, so they run even if the fill below
                    ' fails.
                    If Not _bsThread.IsBusy Then
                        _bsThread.RunWorkerAsync()
                    End If

                    If Not _propertyThread.IsBusy Then
                        _propertyThread.RunWorkerAsync()
                    End If

                    ' If GetRecord returned Nothing, this dereference throws. The message is shown
                    ' and the rest of the block, including the underwriter lookup, is skipped.
                    uxBuyerInfoTextBox.Text = entCcMaster.BNAMES
                    uxSellerInfoTextBox.Text = entCcMaster.SNAMES
                    uxLenderNameTextBox.Text = entCcMaster.LENDNAME

                    ' Each agent box gets contact, phone and email on separate lines. A newline is
                    ' added only when text already exists, so a contact and an email with no phone
                    ' give two lines and no blank one. In VB a Nothing string compares equal to
                    ' String.Empty, so null fields are skipped too.
                    If entCcMaster.RLT1CONTCT <> String.Empty Then
                        If Me.uxListingAgent.Text <> String.Empty Then
                            Me.uxListingAgent.Text &= vbNewLine
                        End If
                        Me.uxListingAgent.Text &= entCcMaster.RLT1CONTCT
                    End If

                    If entCcMaster.RLT1PHONE1 <> String.Empty Then
                        If Me.uxListingAgent.Text <> String.Empty Then
                            Me.uxListingAgent.Text &= vbNewLine
                        End If
                        Me.uxListingAgent.Text &= entCcMaster.RLT1PHONE1
                    End If

                    If entCcMaster.RLT1AGTEML <> String.Empty Then
                        If Me.uxListingAgent.Text <> String.Empty Then
                            Me.uxListingAgent.Text &= vbNewLine
                        End If
                        Me.uxListingAgent.Text &= entCcMaster.RLT1AGTEML
                    End If

                    If entCcMaster.RLT2CONTCT <> String.Empty Then
                        If Me.uxSellingAgent.Text <> String.Empty Then
                            Me.uxSellingAgent.Text &= vbNewLine
                        End If
                        Me.uxSellingAgent.Text &= entCcMaster.RLT2CONTCT
                    End If

                    If entCcMaster.RLT2PHONE1 <> String.Empty Then
                        If Me.uxSellingAgent.Text <> String.Empty Then
                            Me.uxSellingAgent.Text &= vbNewLine
                        End If
                        Me.uxSellingAgent.Text &= entCcMaster.RLT2PHONE1
                    End If

                    If entCcMaster.RLT2AGTEML <> String.Empty Then
                        If Me.uxSellingAgent.Text <> String.Empty Then
                            Me.uxSellingAgent.Text &= vbNewLine
                        End If
                        Me.uxSellingAgent.Text &= entCcMaster.RLT2AGTEML
                    End If

                    Dim uwDir As String = String.Empty
                    ' The underwriter directory comes from args(2) the same way as the options
                    ' file: drop the last six characters and append a folder name.
                    uwDir = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
                    Dim uwDal As New UwCodesDAL(uwDir, dbEngine)

                    Me.uxUnderwriterNameTextBox.Text = uwDal.GetUwName(entCcMaster.UWCODE)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                SetupPartnerScreen()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

#Region "Document stuff"
    Private Sub uxUploadDocumentsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxUploadDocumentsButton.Click
        ' The archive folder path joins args(2) directly with a sanitized copy of the trimmed
        ' args(1).
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The current list is passed in and the result replaces it, so the grid always binds
        ' whatever DocumentsSelected returns.
        _docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, _docs)

        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource first forces the grid to rebind even when _docs is the same list
        ' instance as before.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            ' Making the first row current gives the grid a selection after a rebind. The guard
            ' avoids indexing an empty ChildRows.
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' Any command cell in this grid deletes the row that was clicked.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(
            ByVal sender As System.Object,
            ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) _
            Handles _
                uxLienSearchDocumentsGridView.CommandCellClick

        Try
            ' Column names other than these three are ignored. Any exception from an action is
            ' shown here, not propagated.
            Select Case e.Column.Name
                Case "View" : ViewDocument(e)
                Case "Cancel" : CancelOrder(e)
                Case "AddDocument" : AddDocuments(e)
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub _savedDocumentsThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' This runs on the worker thread and only assigns _docs. The grid is bound in
        ' RunWorkerCompleted, which raises on the UI thread when the worker is started from it.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate group the sort reset, the sort on DocName ascending and the
        ' rebind into one refresh. Columns are resized afterwards so they fit the new rows.
        Me.uxAttachDocumentsGridView.TableElement.BeginUpdate()
        Me.uxAttachDocumentsGridView.SortDescriptors.Clear()
        Me.uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        Me.uxAttachDocumentsGridView.EnableSorting = True
        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = Me._docs

        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        Me.uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub
#End Region


End Class
