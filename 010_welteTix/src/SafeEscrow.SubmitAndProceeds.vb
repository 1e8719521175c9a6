' Checks the branch, underwriter and attached-document choices on this form, uploads the selected
' documents, then fills the shared req and SEModel objects and starts the _SubmitThread background
' worker. btnSubmit_Click validates, builds req.documents, calls UpdateProceeds, and sets branch,
' underwriter and final-ledger values before starting the worker. UpdateProceeds turns
' SEModel.Receipts and SEModel.Disbursements into save rows on req. It also merges rows marked
' Group into one entry per payee and check-or-wire on SEModel. Test groups a small list of sample
' children by several keys and prints the groups to the console.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports CefSharp
Imports System.IO
Imports System.Text.RegularExpressions
Imports welteTix.Functions
Imports Telerik.WinControls.Data
Imports welteTix.Models
Imports welteTix.Classes.Enumerables
Imports System.Web.Script.Serialization
Imports welteTix.ccLink
Imports TXSpell.Windows.Forms.TXTextControl
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports welteTix.Classes

Partial Public Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

#Region "Properties"

#End Region

#Region "Controls"
#End Region

#Region "Background Workers"

#End Region

#Region "Buttons"

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click

        'validations
        If uxBranch.SelectedItem Is Nothing OrElse uxBranch.SelectedItem.Text = "---- Please Select ---" Then
            MsgBox("Please Select Branch", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        If uxUnderwriter.SelectedItem Is Nothing OrElse uxUnderwriter.SelectedItem.Text = "--- Please Select ---" Then
            MsgBox("Please Select Underwriter", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' Every selected row is checked for a document type in a separate pass before the upload
        ' loop. A missing type is therefore caught before any file is uploaded.
        For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If row.Cells("Selected").Value <> 0 AndAlso row.Cells("DocumentType").Value = String.Empty Then
                MsgBox("Please select document Type", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Next

        ' The list is replaced on each click, so req carries only the documents chosen for this
        ' submission.
        req.documents = New List(Of SEDocument)


        For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If row.Cells("Selected").Value <> 0 Then

                Dim DoxId As Long = 0
                Dim tmpDoc As New SEDocument

                ' In cloud mode a row whose DocumentId is already nonzero reuses that id without
                ' uploading again. Otherwise every selected row is uploaded.
                If docsInCloud Then

                    If row.Cells("DocumentId").Value = 0 Then
                        DoxId = UploadDocument(row.Cells("Path").Value)
                        ' A zero id from UploadDocument stops the submit. Rows handled earlier in
                        ' this loop keep their new DocumentId and are already deselected, so
                        ' another click does not include them unless they are ticked again.
                        If DoxId = 0 Then Exit Sub

                        tmpDoc.DocumentID = DoxId
                        tmpDoc.DocumentName = row.Cells("DocName").Value
                        tmpDoc.DocumentType = row.Cells("DocumentType").Value

                        ' Storing the id lets a later cloud-mode submit of the same row take the
                        ' Else branch instead of uploading again. Clearing Selected removes the
                        ' row from the next submit.
                        row.Cells("DocumentId").Value = DoxId
                        row.Cells("Selected").Value = 0
                    Else
                        DoxId = CLng(row.Cells("DocumentId").Value)
                        tmpDoc.DocumentID = DoxId
                        tmpDoc.DocumentName = row.Cells("DocName").Value
                        tmpDoc.DocumentType = row.Cells("DocumentType").Value

                        row.Cells("Selected").Value = 0
                    End If
                Else
                    DoxId = UploadDocument(row.Cells("Path").Value)
                    If DoxId = 0 Then Exit Sub
                    tmpDoc.DocumentID = DoxId
                    tmpDoc.DocumentName = row.Cells("DocName").Value
                    tmpDoc.DocumentType = row.Cells("DocumentType").Value

                    row.Cells("DocumentId").Value = DoxId
                    row.Cells("Selected").Value = 0
                End If
                ' This check runs after the upload and after Selected is cleared. Selected rows
                ' are checked for a document type before any upload, so leaving here is not
                ' expected, and the request is not sent if it does.
                If tmpDoc.DocumentType = String.Empty Then
                    MsgBox("Please select document Type", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                req.documents.Add(tmpDoc)
            End If
        Next

        ' This has to run before the worker starts, because it fills req.ProceedsSave,
        ' req.DisbursementsSave and the grouped lists on SEModel.
        UpdateProceeds()

        SEModel.Lender = ccMaster.LENDNAME
        SEModel.Underwriter = uxUnderwriter.SelectedItem.Text
        SEModel.BranchName = uxBranch.SelectedItem.Text

        req.Branch = uxBranch.SelectedItem.Text
        req.Underwriter = uxUnderwriter.SelectedItem.Text


        ' Both flags are reset to False first, so an unchecked box clears a True value left on req
        ' or SEModel by an earlier submit.
        SEModel.FinalLedger = False
        req.finalLedger = False

        If ckSubmitFinalLedger.Checked Then
            SEModel.FinalLedger = True
            req.finalLedger = True
        End If

        ' The button is disabled before the worker starts, so a second click cannot call
        ' RunWorkerAsync while the worker is busy. That call throws if the worker is already
        ' running.
        GridWaitingBar.StartWaiting()
        GridWaitingBar.Visible = True
        btnSubmit.Enabled = False

        _SubmitThread.RunWorkerAsync()

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Builds one proceeds save row per receipt and one disbursement save row per disbursement,
    ''' each stamped with ccMasterId and the current user name. It then rebuilds
    ''' SEModel.groupedReceipts and SEModel.groupedDisbursements, with the merged Group rows first
    ''' and the ungrouped items after them.
    ''' </summary>
    Private Sub UpdateProceeds()

        '/***************<< Proceeds >>*******************\
        req.ProceedsSave = (From i In SEModel.Receipts
                            Select New tblSafeEscrowProceed With
                                {.CCMasterID = ccMasterId,
                                 .CheckorWire = i.CheckOrWire,
                                 .[Group] = i.Group,
                                 .ModifiedBy = creds.userName,
                                 .pcdsAmountOriginals = i.pcdsAmountOriginals,
                                 .pcdsAmounts = i.pcdsAmounts,
                                 .pcdsIncomeCodes = i.pcdsIncomeCodes,
                                 .pcdsIncomeDescriptions = i.pcdsIncomeDescriptions,
                                 .pcdsIncomeFlags = i.pcdsIncomeFlags,
                                 .pcdsIncomeGroups = i.pcdsIncomeGroups,
                                 .pcdsIncomeSubCodes = i.pcdsIncomeSubCodes,
                                 .pcdsPaymentAdvices = i.pcdsPaymentAdvices,
                                 .pcdsPayors = i.pcdsPayors,
                                 .ID = i.ID}).ToList

        ' Only receipts with Group set are merged. Group is part of the key, but it is True for
        ' every item that reaches GroupBy, so items are in effect split by Payee and CheckOrWire.
        Dim lReceipts As List(Of Classes.SafeEscrowModel.Disbursement) = SEModel.Receipts.ToList
        Dim temp = (From i In lReceipts Where i.Group Select i).GroupBy(Function(j) New With {Key j.Payee, Key j.Group, Key j.CheckOrWire})
        Dim newGrouped As New List(Of Classes.SafeEscrowModel.Disbursement)
        For Each group In temp
            Dim x = group.Key
            Dim newGroupedProceed As New Classes.SafeEscrowModel.Disbursement
            For Each proceed In group
                ' Amounts are summed as Decimal and stored back as text. For example, two Wire
                ' receipts to the same payee with amounts "100.50" and "25" give "125.50", and
                ' descriptions "Fee" and "Tax" become "Fee,Tax".
                newGroupedProceed.Amount = CStr(Convert.ToDecimal(newGroupedProceed.Amount) + Convert.ToDecimal(proceed.Amount))
                ' Payee, Address, HoldStatus, ExternalId and GUID are overwritten on each pass, so
                ' the merged entry keeps the values of the last item in the group.
                newGroupedProceed.Payee = proceed.Payee
                newGroupedProceed.Address = proceed.Address
                ' Any CheckOrWire value other than "Wire", including an empty one, becomes
                ' "Check". CheckOrWire is in the key, so every item in a group gives the same
                ' Medium.
                If proceed.CheckOrWire = "Wire" Then
                    newGroupedProceed.Medium = "Wire"
                Else
                    newGroupedProceed.Medium = "Check"
                End If
                If String.IsNullOrEmpty(newGroupedProceed.Description) Then
                    newGroupedProceed.Description = proceed.Description
                Else
                    newGroupedProceed.Description = newGroupedProceed.Description & "," & proceed.Description
                End If
                newGroupedProceed.HoldStatus = proceed.HoldStatus
                newGroupedProceed.ExternalId = proceed.ExternalId
                newGroupedProceed.GUID = proceed.GUID
            Next
            newGrouped.Add(newGroupedProceed)
        Next
        ' Ungrouped receipts are appended unchanged after the merged ones, as the same objects
        ' from SEModel.Receipts.
        newGrouped.AddRange((From i In lReceipts Where i.Group = False))
        SEModel.groupedReceipts = newGrouped

        '/***************<< Disbursements >>*******************\
        req.DisbursementsSave = (From i In SEModel.Disbursements
                                 Select New tblSafeEscrowDisbursements With
                                     {.CCMasterID = ccMasterId,
                                      .CheckorWire = i.CheckOrWire,
                                      .[Group] = i.Group,
                                      .ModifiedBy = creds.userName,
                                      .chxsAmountOriginals = i.pcdsAmountOriginals,
                                      .chxsAmounts = i.pcdsAmounts,
                                      .chargeCode = i.pcdsIncomeCodes,
                                      .ChargeDescription = i.pcdsIncomeDescriptions,
                                      .ChargeGroups = i.pcdsIncomeGroups,
                                      .ChargeSubCodes = i.pcdsIncomeSubCodes,
                                      .ChxsPayee = i.Payee,
                                      .ID = i.ID}).ToList

        ' The disbursement save rows above reuse the pcds fields of each disbursement for the chxs
        ' and charge columns. Merging below follows the same steps as for receipts.
        Dim lDisbursements As List(Of Classes.SafeEscrowModel.Disbursement) = SEModel.Disbursements.ToList
        temp = (From i In lDisbursements Where i.Group Select i).GroupBy(Function(j) New With {Key j.Payee, Key j.Group, Key j.CheckOrWire})
        newGrouped = New List(Of Classes.SafeEscrowModel.Disbursement)
        For Each group In temp
            Dim x = group.Key
            Dim newGroupedDisbursement As New Classes.SafeEscrowModel.Disbursement
            For Each disbursement In group
                ' Amounts are summed as Decimal, the same way as for receipts. A value that cannot
                ' be parsed as a number throws here, before groupedDisbursements is set.
                newGroupedDisbursement.Amount = CStr(Convert.ToDecimal(newGroupedDisbursement.Amount) + Convert.ToDecimal(disbursement.Amount))
                newGroupedDisbursement.Payee = disbursement.Payee
                newGroupedDisbursement.Address = disbursement.Address
                If disbursement.CheckOrWire = "Wire" Then
                    newGroupedDisbursement.Medium = "Wire"
                Else
                    newGroupedDisbursement.Medium = "Check"
                End If
                If String.IsNullOrEmpty(newGroupedDisbursement.Description) Then
                    newGroupedDisbursement.Description = disbursement.Description
                Else
                    newGroupedDisbursement.Description = newGroupedDisbursement.Description & "," & disbursement.Description
                End If
                newGroupedDisbursement.ExternalId = disbursement.ExternalId
                newGroupedDisbursement.GUID = disbursement.GUID
                newGroupedDisbursement.HoldStatus = disbursement.HoldStatus
            Next
            newGrouped.Add(newGroupedDisbursement)
        Next

        ' Ungrouped disbursements come after the merged entries, so any code that reads
        ' groupedDisbursements sees the merged rows first.
        newGrouped.AddRange((From i In lDisbursements Where i.Group = False))
        SEModel.groupedDisbursements = newGrouped
    End Sub

#End Region

#Region "Tests"
    ''' <summary>
    ''' The children are grouped by School, Friend and FavoriteColor together. The four samples give
    ''' three groups: School1, Bob with John and Fred, then School2, Bob with Pete, then School2,
    ''' Fred with Bob.
    ''' </summary>
    Private Shared Sub Test()

        Dim list As List(Of Child) = New List(Of Child)()
        list.Add(New Child With {.School = "School1", .FavoriteColor = "blue", .Friend = "Bob", .Name = "John"})
        list.Add(New Child With {.School = "School2", .FavoriteColor = "blue", .Friend = "Bob", .Name = "Pete"})
        list.Add(New Child With {.School = "School1", .FavoriteColor = "blue", .Friend = "Bob", .Name = "Fred"})
        list.Add(New Child With {.School = "School2", .FavoriteColor = "blue", .Friend = "Fred", .Name = "Bob"})
        Dim grouped = list.GroupBy(Function(x) New With {Key x.School, Key x.Friend, Key x.FavoriteColor})

        Dim consolidatedList = grouped.Select(Function(y) New ConsolidatedChild With {.FavoriteColor = y.Key.FavoriteColor, .Friend = y.Key.Friend, .School = y.Key.School, .Children = y.ToList()})
        For Each consolidated As ConsolidatedChild In consolidatedList
            Console.WriteLine("School: {0} FavouriteColor: {1} Friend: {2}", consolidated.School, consolidated.FavoriteColor, consolidated.Friend)
            For Each child As Child In consolidated.Children
                Console.WriteLine(vbTab & " Name: {0}", child.Name)
            Next child
        Next consolidated
    End Sub
#End Region
End Class
