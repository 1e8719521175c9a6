' Fills the lien search screen from the command-line arguments, a company Options.xml file and a
' master record, and keeps a grid of documents the user picks to attach. The load handler sets the
' title and credential display, shows or hides controls per partner, and reads two day counts to
' derive the need-by date. It then starts two background workers, fills the party, agent and
' underwriter boxes, and calls SetupPartnerScreen. args(1) is the file key used for the title and
' record lookup, and args(2) is a path that the options, underwriter and archive folders are built
' from. The upload button opens the file dialog, FileOk merges the picks into _docs and rebinds
' the grid, and a command cell click removes a row.
Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.FunctionsCC
Imports System.ComponentModel
Imports TXTextControl
Imports System.Drawing.Printing
Imports System.Xml
Imports welteTix.HelperFunctions

Partial Public Class LienSearch

    Inherits Telerik.WinControls.UI.RadForm

    Private Sub LienSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Using block disposes the WaitCursor when the load ends, including after an error
        ' caught below.
        Using New WaitCursor()
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo

                Me.Text = "Services Gateway - Lien Search (" + partner + ") - " + args(1).Trim()
                ' The button shows only when credsCollab is set, and the check further down relies
                ' on that, so credsCollab is read only in the branch where it is not Nothing.
                btnCredentials.Visible = If(credsCollab Is Nothing, False, True)

                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                ' Only the listed partner names show the attach group and video; Elite Property
                ' Research also relabels the order button, and any other name hides both.
                Select Case partner
                    Case "PDR",
                         "ClearChoice",
                         "Integrity Lien Search",
                         "ILS",
                         "EntrustPropertyResearch",
                         "TargetLien",
                         "AbramowitzPropertyResearch"
                        uxAttachDocumentsGroupBox.Visible = True
                        uxVideo.Visibility = ElementVisibility.Visible

                    Case "Elite Property Research"
                        uxGetLienSearchButton.Text = "Get Product"
                        uxVideo.Visibility = ElementVisibility.Collapsed
                        uxAttachDocumentsGroupBox.Visible = False

                    Case Else
                        uxVideo.Visibility = ElementVisibility.Collapsed
                        uxAttachDocumentsGroupBox.Visible = False
                End Select

                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName

                ' The count is written into the text, but the count, its label and its separator
                ' are all collapsed.
                uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                If Not btnCredentials.Visible Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                'let's get critical dates: To be used for NEED BY DATES
                Dim critDateDays As Integer = 3
                Dim critDateDaysAfterOrderDate As Integer = 5

                Dim xDoc As New XmlDocument
                ' The path is built by dropping the last six characters of args(2), so args(2)
                ' needs at least six characters. A 20-character value keeps its first 14. Anything
                ' shorter throws, and the outer Catch then shows the error and skips the rest of
                ' the load.
                xDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) + "\Options.xml")

                Dim node = xDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If Not node Is Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        critDateDays = CInt(node.InnerText)
                    End If
                End If

                ' The variable is reused for the second lookup.
                node = Nothing
                node = xDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If Not node Is Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        critDateDaysAfterOrderDate = CInt(node.InnerText)
                    End If
                End If

                Dim dalMaster As New CcMasterDAL(args(2), dbEngine)
                entCcMaster = dalMaster.GetRecord(args(1).Trim)

                ' With a close date, the need-by date is that many days before it:
                ' CriticalDateDays "0" keeps 3, so a close date on the 20th gives the 17th. With
                ' no close date or no record, it is that many days after now, 5 by default.
                If Not entCcMaster Is Nothing Then
                    If entCcMaster.CLOSEDATE.HasValue Then
                        uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-critDateDays)
                    Else
                        uxNeedByDatePicker.Value = Now.AddDays(critDateDaysAfterOrderDate)
                    End If
                Else
                    uxNeedByDatePicker.Value = Now.AddDays(critDateDaysAfterOrderDate)
                End If

                ' Errors from here on are shown, and loading then carries on to
                ' SetupPartnerScreen, unlike errors earlier in the load. With no master record,
                ' the first field read throws and lands here.
                Try
                    ' RunWorkerAsync throws if a worker is already running, so each is started
                    ' only when idle.
                    If Not _bsThread.IsBusy Then _bsThread.RunWorkerAsync()
                    If Not _propertyThread.IsBusy Then _propertyThread.RunWorkerAsync()

                    uxBuyerInfoTextBox.Text = entCcMaster.BNAMES
                    uxSellerInfoTextBox.Text = entCcMaster.SNAMES
                    uxLenderNameTextBox.Text = entCcMaster.LENDNAME

                    ' Each non-empty field goes on its own line. A newline is added only when the
                    ' box already has text, so there is no leading blank line. Contact "A", empty
                    ' phone and email "B" give "A", a newline, then "B". In VB a Nothing field
                    ' equals String.Empty, so it is skipped.
                    If entCcMaster.RLT1CONTCT <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text += vbNewLine
                        uxListingAgent.Text += entCcMaster.RLT1CONTCT
                    End If

                    If entCcMaster.RLT1PHONE1 <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text += vbNewLine
                        uxListingAgent.Text += entCcMaster.RLT1PHONE1
                    End If

                    If entCcMaster.RLT1AGTEML <> String.Empty Then
                        If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text += vbNewLine
                        uxListingAgent.Text += entCcMaster.RLT1AGTEML
                    End If

                    If entCcMaster.RLT2CONTCT <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text += vbNewLine
                        uxSellingAgent.Text += entCcMaster.RLT2CONTCT
                    End If

                    If entCcMaster.RLT2PHONE1 <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text += vbNewLine
                        uxSellingAgent.Text += entCcMaster.RLT2PHONE1
                    End If

                    If entCcMaster.RLT2AGTEML <> String.Empty Then
                        If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text += vbNewLine
                        uxSellingAgent.Text += entCcMaster.RLT2AGTEML
                    End If

                    Dim fn As String = String.Empty
                    ' The underwriter folder hangs off the same trimmed args(2) path as
                    ' Options.xml.
                    fn = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
                    Dim general As New UwCodesDAL(fn, dbEngine)
                    uxUnderwriterNameTextBox.Text = general.GetUwName(entCcMaster.UWCODE)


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

        ' No separator is inserted after args(2), so the start folder is right only when args(2)
        ' ends with one. The file key is passed through ValidFileName before it becomes a folder
        ' name.
        DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        ' The current list is passed in and the returned list replaces it, so earlier picks can
        ' carry over.
        _docs = DocumentsSelected(OpenFileDialog1, _docs)

        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        ' The first row is made current only when there is at least one document, because
        ' ChildRows(0) would fail on an empty grid.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        ResizeGridColumns(uxAttachDocumentsGridView)

    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick

        ' Any command cell click deletes its row, whatever command column it is in.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()

    End Sub

End Class
