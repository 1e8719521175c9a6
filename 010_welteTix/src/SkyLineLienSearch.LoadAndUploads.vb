' Prepares the lien-search form when it opens and handles its document-attachment and order-grid
' events. The load handler sets partner-dependent controls and reads two day offsets from an
' Options.xml found through args(2). It then looks up the master record for args(1), picks a
' need-by date, starts two background workers, prefills party, agent and underwriter fields, and
' ends with SetupPartnerScreen. Attached files go from the upload button through OpenFileDialog1
' into _docs, which is bound to the attachment grid. Command clicks in the lien-search grid are
' routed by column name.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class SkyLineLienSearch
    Inherits Telerik.WinControls.UI.RadForm

#Region "Background Workers"

#End Region
    ''' <summary>
    ''' Runs once on form load. An exception in the outer block shows its message and skips every
    ''' later step, including SetupPartnerScreen. The inner Try around the workers and field prefill
    ''' lets SetupPartnerScreen still run when that part fails.
    ''' </summary>
    Private Sub SkyLineLienSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Using block disposes the WaitCursor at the end of the load, whether or not an
        ' exception was caught inside.
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo
                Me.Text = "Services Gateway - Lien Search (" & partner & ") - " & args(1).Trim
                btnCredentials.Visible = credsCollab IsNot Nothing
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                'DOCUMENT UPLOAD CONTROLS ON OR OFF BY PARTNER
                Select Case partner
                    ' Partner names are matched as whole strings, so a partner has to appear here
                    ' exactly to get the document panel and video element. Any other name falls to
                    ' Case Else and gets neither.
                    Case "PDR", "ClearChoice", "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch"
                        pnlDocuments.Visible = True
                        uxVideo.Visibility = ElementVisibility.Visible

                    Case "Elite Property Research"
                        uxGetLienSearchButton.Text = "Get Product"
                        uxVideo.Visibility = ElementVisibility.Collapsed
                        pnlDocuments.Visible = False

                    Case Else
                        uxVideo.Visibility = ElementVisibility.Collapsed
                        pnlDocuments.Visible = False
                End Select

                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName
                ' The count is written even though the next lines collapse both it and its label.
                uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed
                If btnCredentials.Visible = False Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                'SET NEEDBY DATE CONTROL
                Dim criticalDateDays As Integer = 3
                Dim criticalDateDaysAfterOrderDate As Integer = 5
                Dim options As Xml.XmlDocument = New Xml.XmlDocument
                ' The last six characters of args(2) are dropped and the result is upper-cased
                ' before "\Options.xml" is appended. For example, a 20-character args(2) keeps its
                ' first 14 characters.
                options.Load(args(2).ToUpper().Substring(0, args(2).Length - 6) + "\Options.xml")
                Dim node As Xml.XmlNode

                node = options.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If node IsNot Nothing Then
                    ' A missing node, an empty value or "0" keeps the default of 3. A non-numeric
                    ' value makes CInt throw, which the outer Catch turns into a message box.
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        criticalDateDays = CInt(node.InnerText)
                    End If
                End If

                node = Nothing
                node = options.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If node IsNot Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        criticalDateDaysAfterOrderDate = CInt(node.InnerText)
                    End If
                End If

                Dim ccMasterDal As New CcMasterDAL(args(2), dbEngine)
                entCcMaster = ccMasterDal.GetRecord(args(1).Trim)

                If entCcMaster IsNot Nothing Then
                    If entCcMaster.CLOSEDATE.HasValue Then
                        ' The need-by date counts back from the close date. For example, a close
                        ' date ten days ahead with the default of 3 gives a need-by date seven
                        ' days ahead.
                        uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-(criticalDateDays))
                    Else
                        ' With no close date, the need-by date counts forward from now by
                        ' criticalDateDaysAfterOrderDate, which defaults to 5.
                        uxNeedByDatePicker.Value = Now.AddDays(criticalDateDaysAfterOrderDate)
                    End If
                Else
                    uxNeedByDatePicker.Value = Now.AddDays(criticalDateDaysAfterOrderDate)
                End If

                Try
                    ' IsBusy is checked because calling RunWorkerAsync on a BackgroundWorker that
                    ' is already running throws InvalidOperationException. Both workers start
                    ' before any field below is filled.
                    If Not _bsThread.IsBusy Then _bsThread.RunWorkerAsync()
                    If Not _propertyThread.IsBusy Then _propertyThread.RunWorkerAsync()

                    uxBuyerInfoTextBox.Text = entCcMaster.BNAMES
                    uxSellerInfoTextBox.Text = entCcMaster.SNAMES
                    uxLenderNameTextBox.Text = entCcMaster.LENDNAME

                    'TO POPULATE LISTING AGENT PRE-DATA WE MUST CONCAT THE CONTACT NAME, THE PRIMARY PHONE NUMBER AND THE EMAIL, ONE PER LINE
                    If entCcMaster.RLT1CONTCT <> String.Empty Then
                        ' A line break is added only when the box already has text. So empty
                        ' fields leave no blank lines: contact and email present with no phone
                        ' gives two lines. Any text already in the box is kept and appended to.
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text &= vbCrLf
                        uxListingAgent.Text &= entCcMaster.RLT1CONTCT
                    End If
                    If entCcMaster.RLT1PHONE1 <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text &= vbCrLf
                        uxListingAgent.Text &= entCcMaster.RLT1PHONE1
                    End If
                    If entCcMaster.RLT1AGTEML <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text &= vbCrLf
                        uxListingAgent.Text &= entCcMaster.RLT1AGTEML
                    End If

                    'TO POPULATE SELLING AGENT PRE-DATA WE MUST CONCAT THE CONTACT NAME, THE PRIMARY PHONE NUMBER AND THE EMAIL, ONE PER LINE
                    If entCcMaster.RLT2CONTCT <> String.Empty Then
                        ' Same joining rule as the listing agent, applied to the second agent's
                        ' contact, phone and email.
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text &= vbCrLf
                        uxSellingAgent.Text &= entCcMaster.RLT2CONTCT
                    End If
                    If entCcMaster.RLT2PHONE1 <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text &= vbCrLf
                        uxSellingAgent.Text &= entCcMaster.RLT2PHONE1
                    End If
                    If entCcMaster.RLT2AGTEML <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text &= vbCrLf
                        uxSellingAgent.Text &= entCcMaster.RLT2AGTEML
                    End If

                    Dim uwPath As String = String.Empty
                    ' Uses the same trimmed, upper-cased prefix as Options.xml, with the
                    ' UNDERWRITERS folder under it.
                    uwPath = args(2).ToUpper().Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
                    Dim uwCodeDal As New UwCodesDAL(uwPath, dbEngine)
                    Dim name As String = uwCodeDal.GetUwName(entCcMaster.UWCODE)
                    uxUnderwriterNameTextBox.Text = name
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                SetupPartnerScreen()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Unlike the Options.xml and underwriter paths, args(2) is used here whole and not
        ' upper-cased. The folder name comes from the trimmed args(1) passed through
        ' ValidFileName.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' DocumentsSelected receives the current _docs and its result replaces _docs. This grid
        ' reads its rows only from _docs.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Setting the source to Nothing first forces the grid to rebind, even when the same
        ' collection object is assigned again.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' The count check keeps ChildRows(0) from being read on an empty list.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' Removes the clicked row from the attachment grid by the event's row index.
        Me.uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Try
            ' Column names not listed here are ignored. An exception from any of the four actions
            ' is shown as a message box and does not escape the handler.
            Select Case e.Column.Name
                Case "View"
                    ViewDocument(e)
                Case "Cancel"
                    CancelOrder(e)
                Case "AddDocument"
                    AddDocuments(e)
                Case "Refresh"
                    RefreshOrder(e)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
