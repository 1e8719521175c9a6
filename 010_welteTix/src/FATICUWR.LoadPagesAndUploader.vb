' Sets up a three-page request form and the list of documents to send with it. On load it reads
' the file, property, lender, owner and endorsement records through the DAL classes, keyed by
' args(1) against args(2) and dbEngine. It then fills the choice lists with coded values, shows
' page 1 and starts a background worker. Next and Back move between three panels, and Next moves
' on only when the current page validates. Files picked in the dialog are added to allDocs and
' shown in the document grid, which page 3 checks. UploadDocument sends one file through a modal
' RadForm1 and then looks up the new document id by file name.
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports AgentNetInterfaceHelper.v2
Imports welteTix.Models.Simplifile
Partial Public Class FATICUWR
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub FATICUWR_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The request name set here and the closing date set below from ccmaster are later
        ' replaced by the values held in req.
        Me.Text = "Services Gateway - First Am Underwriting Request - " & args(1).Trim
        txtRequestName.Text = args(1)

        ccmaster = New CcMasterDAL(args(2), dbEngine).GetRecordExtn(args(1))
        prop = New PropertyDAL(args(2), dbEngine).GetRecord(args(1), 1)
        entTILENDER = New TiLendersDAL(args(2), dbEngine).GetRecord(args(1))
        entTIOWNER = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))
        endorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(args(1))
        ' An empty list stands in when no endorsements come back, so later code can loop over
        ' endorsements without a null check.
        If endorsements Is Nothing Then endorsements = New List(Of ccLink.TIENDORSEMENT)

        ' prop must have been found, because its PROPSTATE is read here with no null check.
        propertyState = StateRoutinesClass.StateNameToInitials(prop.PROPSTATE)

        If ccmaster.CLOSEDATE.HasValue Then
            uxClosingDate.Value = ccmaster.CLOSEDATE.Value
        End If

        ' The pickers are set to Date.MinValue and then cleared so they show empty. ValidatePage1
        ' treats 1/1/0001 as "not entered".
        uxSurveyDate.NullableValue = Date.MinValue
        uxSurveyDate.SetToNullValue()
        uxInspectionDate.NullableValue = Date.MinValue
        uxInspectionDate.SetToNullValue()

        txtRequestName.Text = req.requestName
        uxClosingDate.Value = req.closingDate
        uxMaxLiablityAmount.Value = req.liablity

        ' These inputs start disabled, and the survey and inspection lists below default to "No".
        ' As a result, none of these fields is required on first showing.
        uxInspectionDate.Enabled = False
        uxSurveyDate.Enabled = False
        ckhighLiability.Checked = True
        uxOtherTransaction.Enabled = False
        txtOtherUseOfLand.Enabled = False

        ' The header for column 5 is split over two lines, and a 40-pixel header height leaves
        ' room for both lines.
        rgPolicies.Columns(5).HeaderText = "Exception deleted" & Environment.NewLine & "from policy"
        rgPolicies.TableElement.TableHeaderHeight = 40

        ' Each item pairs its display text with a code string as its value. The first item, with
        ' value "0", is a placeholder. ValidatePage1 tests the text, not the value: choosing
        ' "Other Financing" makes uxOtherTransaction required.
        uxTransactionType.Items.Clear()
        uxTransactionType.Items.Add(New RadListDataItem("-- Please Select --", "0"))
        uxTransactionType.Items.Add(New RadListDataItem("Purchase", "3"))
        uxTransactionType.Items.Add(New RadListDataItem("Cash", "4"))
        uxTransactionType.Items.Add(New RadListDataItem("Purchase Money Loan", "5"))
        uxTransactionType.Items.Add(New RadListDataItem("Refinance", "6"))
        uxTransactionType.Items.Add(New RadListDataItem("Other Financing", "8"))
        uxTransactionType.Items.Add(New RadListDataItem("Construction Loan", "173"))
        uxTransactionType.Items.Add(New RadListDataItem("Mezzanine Loan", "174"))
        uxTransactionType.Items.Add(New RadListDataItem("Lease", "175"))

        uxTransactionType.SelectedIndex = 0

        ' Index 1 is "No", so SelectedIndex = 1 below makes "No" the default for each Yes/No list.
        uxMortgModification.Items.Add(New RadListDataItem("Yes", "1"))
        uxMortgModification.Items.Add(New RadListDataItem("No", "0"))

        uxMortgModification.SelectedIndex = 1

        uxMultisite.Items.Add(New RadListDataItem("Yes", "1"))
        uxMultisite.Items.Add(New RadListDataItem("No", "0"))

        uxMultisite.SelectedIndex = 1

        ' "Other" is the last item, and selecting it makes ValidatePage1 require
        ' txtOtherUseOfLand.
        UxCurrentuse.Items.Add(New RadListDataItem("--Please Select--", "0"))
        UxCurrentuse.Items.Add(New RadListDataItem("1-4 Residential", "33"))
        UxCurrentuse.Items.Add(New RadListDataItem("Commercial/ Office", "34"))
        UxCurrentuse.Items.Add(New RadListDataItem("Raw land", "47"))
        UxCurrentuse.Items.Add(New RadListDataItem("Multi-family", "48"))
        UxCurrentuse.Items.Add(New RadListDataItem("Shopping center", "49"))
        UxCurrentuse.Items.Add(New RadListDataItem("Industrial", "50"))
        UxCurrentuse.Items.Add(New RadListDataItem("Mixed Use", "73"))
        UxCurrentuse.Items.Add(New RadListDataItem("Other", "74"))

        UxCurrentuse.SelectedIndex = 0

        ' The survey and inspection lists carry their own codes (41/42 and 44/45). Only the text
        ' "Yes" makes the matching date required.
        UxSurvey.Items.Add(New RadListDataItem("Yes", "41"))
        UxSurvey.Items.Add(New RadListDataItem("No", "42"))
        UxSurvey.SelectedIndex = 1

        UxInspection.Items.Add(New RadListDataItem("Yes", "44"))
        UxInspection.Items.Add(New RadListDataItem("No", "45"))
        UxInspection.SelectedIndex = 1

        ' currentPage must be set before SetCurrentPage, which chooses the panels and buttons from
        ' it.
        currentPage = 1
        SetCurrentPage()

        lblState.Text = prop.PROPSTATE

        uxInitializeWaitingBar.Visible = True
        uxInitializeWaitingBar.StartWaiting()
        ' _loadFirmOfficeThread runs in the background with the argument "0", so the form appears
        ' without waiting for it, and the waiting bar is left visible.
        _loadFirmOfficeThread.RunWorkerAsync("0")

    End Sub

#Region "Next/Back button"
    ''' <summary>
    ''' The page advances only when it validates, and it never goes past 3. On the last page Next is
    ''' hidden anyway.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If ValidateCurrentPage() = True Then
            If currentPage <> 3 Then currentPage += 1
            SetCurrentPage()
        End If
    End Sub

    ''' <summary>
    ''' Exactly one of the three panels is shown. Back is hidden on page 1 and Next is hidden on
    ''' page 3, so the user cannot step outside the range 1 to 3.
    ''' </summary>
    Private Sub SetCurrentPage()
        Select Case currentPage
            Case 1
                pnlPage1.Visible = True
                pnlPage2.Visible = False
                pnlPage3.Visible = False
            Case 2
                pnlPage1.Visible = False
                pnlPage2.Visible = True
                pnlPage3.Visible = False
            Case 3
                pnlPage1.Visible = False
                pnlPage2.Visible = False
                pnlPage3.Visible = True
        End Select

        If currentPage = 1 Then
            btnBack.Visible = False
        Else
            btnBack.Visible = True
        End If

        If currentPage = 3 Then
            btnNext.Visible = False
        Else
            btnNext.Visible = True
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Going back skips validation, so a user can leave a page that has errors, and the page
        ' number stops at 1.
        If currentPage <> 1 Then currentPage -= 1
        SetCurrentPage()
    End Sub

    ''' <summary>
    ''' Page 2 has no checks. Any other page number also passes.
    ''' </summary>
    Private Function ValidateCurrentPage() As Boolean
        Select Case currentPage
            Case 1
                Return ValidatePage1()
            Case 2
                Return True
            Case 3
                Return ValidatePage3()
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Every missing field is gathered into one message instead of stopping at the first. For
    ''' example, an empty request name plus Survey "Yes" with no date gives two lines, "- Request
    ''' Name" and "- Survey Date", and the method returns False.
    ''' </summary>
    Private Function ValidatePage1() As Boolean
        Dim err As String = String.Empty
        If String.IsNullOrEmpty(txtRequestName.Text) Then err &= "- Request Name" & Environment.NewLine
        ' In VB, Nothing for a Date is also 1/1/0001, so both tests catch a picker that was never
        ' set.
        If uxClosingDate.Value = New Date(0001, 1, 1, 0, 0, 0) OrElse uxClosingDate.Value = Nothing Then err &= "- Closing Date" & Environment.NewLine
        If uxTransactionType.Text.StartsWith("Other") Then
            If String.IsNullOrEmpty(uxOtherTransaction.Text) Then err &= "- Describe transaction type" & Environment.NewLine
        End If
        If UxCurrentuse.Text.StartsWith("Other") Then
            If String.IsNullOrEmpty(txtOtherUseOfLand.Text) Then err &= "- Describe Use of Land" & Environment.NewLine
        End If
        If UxSurvey.Text = "Yes" Then
            If uxSurveyDate.Value = New Date(0001, 1, 1, 0, 0, 0) OrElse uxSurveyDate.Value = Nothing Then err &= "- Survey Date" & Environment.NewLine
        End If
        If UxInspection.Text = "Yes" Then
            If uxInspectionDate.Value = New Date(0001, 1, 1, 0, 0, 0) OrElse uxInspectionDate.Value = Nothing Then err &= "- Inspection Date" & Environment.NewLine
        End If

        If String.IsNullOrEmpty(err) Then
            Return True
        Else
            MsgBox("Below fields are required" & Environment.NewLine & err, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
    End Function

    Private Function ValidatePage3() As Boolean
        ' Only rows ticked in column 0 need a type in column 2. Unticked rows may leave it blank.
        For Row As Integer = 0 To uxDocsGridView.Rows.Count - 1
            If uxDocsGridView.Rows(Row).Cells(0).Value = True Then
                If uxDocsGridView.Rows(Row).Cells(2).Value = String.Empty Then
                    MessageBox.Show("All documents must have a type selected.", "Instrument Type Missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        Next
        ' The value "0" is the approver list's placeholder, so it counts as no selection.
        If uxApprover.SelectedValue = "0" Then
            MsgBox("Please select an approver", MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Uploader"
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The file dialog opens through DocumentsBrowse, with a starting path built from args(2),
        ' an "Archive Documents" folder and ValidFileName(args(1)).
        DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & ValidFileName(args(1)))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        For Each file In OpenFileDialog1.FileNames
            Dim alreadyExists As Boolean = False
            ' Duplicates are found by comparing full paths without regard to case. Picking
            ' C:\a.pdf when C:\A.PDF is already listed adds nothing.
            For Each f In allDocs
                If f.FullName.ToUpper() = file.ToUpper Then
                    alreadyExists = True
                    Exit For
                End If
            Next
            If alreadyExists = False Then
                ' Our file does not exists so let's add it. 
                Dim fileDetails As New Models.Simplifile.Documents()
                fileDetails.Selected = True
                fileDetails.Name = System.IO.Path.GetFileName(file)
                fileDetails.FullName = file
                fileDetails.Id = 0
                allDocs.Add(fileDetails)
            End If
        Next
        ' The DataSource is cleared before allDocs is assigned again, which makes the grid rebind
        ' to the same list and show the added items. The Reset then redraws the table.
        uxDocsGridView.DataSource = Nothing
        uxDocsGridView.DataSource = allDocs
        uxDocsGridView.TableElement.Update(GridUINotifyAction.Reset)

        ' When the list has any documents, the first row becomes current.
        If allDocs.Count > 0 Then
            uxDocsGridView.ChildRows(0).IsCurrent = True
        End If
        ResizeGridColumns(uxDocsGridView)
    End Sub
#End Region

    ''' <summary>
    ''' Shows RadForm1 modally with the credentials, file path, ccMasterId and clientId. After the
    ''' form closes, the document id is looked up by file name alone under args(0) and args(1). If
    ''' anything throws, the message is shown and 0 is returned.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim docId As Long = 0

        Try
            Using frm As New RadForm1
                frm.creds = creds
                frm.uploadDocumentFullName = docName
                frm.ccMasterId = ccMasterId
                frm.clientId = clientId
                frm.ShowDialog()
            End Using

            docId = GetDocumentIdByName(args(0), args(1).Trim, System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId
    End Function

End Class
