Imports EASendMail
Imports IxmeFen
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports TXTextControl

Partial Public Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

#Region "Initialize Objects"

    ''' <summary>
    ''' This sub initializes the form's data variables for when the form initially loads
    ''' </summary>
    Private Sub SafeEscrow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Set the global variable docsInCloud equal to true if docs are in the cloud else false
        docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

        'Set the toolstrip labels values for the current order

        uxUser.Text = creds.userName
        uxDocsInCloud.Text = docsInCloud.ToString

        ' When the credentials button is hidden, the partner login label, value and separator are
        ' collapsed together.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        'set the current ccmaster record
        ccMaster = (New CcMasterDAL(args(2), dbEngine).GetRecord(args(1)))

        'Display the grid waiting bar to show activity
        GridWaitingBar.Visible = True
        ' The waiting bar is started before the background load so activity shows while lenders
        ' and underwriters load.
        GridWaitingBar.StartWaiting()

        'Start loading the values for the lenders and underwriters
        Me._LoadLendersUWThread.RunWorkerAsync()

        'Set the values for the receipts Grid
        Dim listSource As GridViewComboBoxColumn
        ' Column 0 must be a GridViewComboBoxColumn, or DirectCast throws an InvalidCastException.
        ' Its choices are limited to "Check" and "Wire".
        listSource = DirectCast(uxReceipts.Columns(0), GridViewComboBoxColumn)
        Dim ComboSource As New List(Of String) From {"Check", "Wire"}
        listSource.DataSource = ComboSource
    End Sub
#End Region

#Region "Button Controls"

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' The row is deleted as soon as its command cell is clicked, with no confirmation.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

#End Region

#Region "Grid Controls"

    ''' <summary>
    ''' Both grids share this handler. Only columns 3 and 5 are rewritten, and every other cell
    ''' keeps the grid's own text.
    ''' </summary>
    Private Sub uxDataGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxReceipts.CellFormatting, uxDisbursements.CellFormatting
        Dim colIds As List(Of String) = {"3", "5"}.ToList()

        If colIds.Contains(CStr(e.ColumnIndex)) Then
            Dim data As Classes.SafeEscrowModel.Disbursement = e.Row.DataBoundItem
            Select Case e.ColumnIndex
                Case 3
                    ' An empty amount leaves the cell text as the grid produced it.
                    If String.IsNullOrEmpty(data.Amount) Then Exit Sub
                    ' The amount string is parsed with CDec, so text that is not a number throws
                    ' here. The result is shown with the column's FormatString; with "{0:N2}",
                    ' "1250.5" shows as "1,250.50".
                    e.CellElement.Text = String.Format(e.CellElement.FormatString, CDec(data.Amount))
                    Exit Sub
                Case 5
                    ' An empty status leaves the cell text unchanged.
                    If Not String.IsNullOrEmpty(data.HoldStatus.ToString) Then
                        ' Only the exact lowercase text "true" shows "Hold". Any other non-empty
                        ' value shows "No Hold".
                        If data.HoldStatus.ToString = "true" Then
                            e.CellElement.Text = "Hold"
                        Else
                            e.CellElement.Text = "No Hold"
                        End If
                    End If
            End Select
        End If

    End Sub

#End Region

End Class
