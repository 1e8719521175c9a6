' Manages document viewer permissions and file-note messaging on the Informant form, and defines
' plain property classes used as bound data rows. The permission handler acts only while the
' _UserChanged flag is True: it sends one notification to the chosen players, rewrites the viewers
' of each selected document, then resets the player lists, the flag and the grid selection. The
' file-note handler builds a recipient list from checked buyers, sellers, lender and realtor, and
' posts the note through APIFunctions. The notes grid's selection handler loads the chosen note's
' message into the same text box that the submit handler sends.
Imports CCO.Tables.AutoGen
Imports IxmeFen
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports CefSharp
Imports System.Linq
Imports ccWebservice.Models

Partial Public Class Informant
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxSetPermission_Click(sender As System.Object, e As System.EventArgs) Handles uxSetPermission.Click

        ' With no selected document rows there is nothing to update.
        If uxAttachDocumentsGridView.SelectedRows Is Nothing OrElse uxAttachDocumentsGridView.SelectedRows.Count = 0 Then Return
        If _UserChanged Then
            Dim playerEmails As New List(Of String)
            For Each li As Telerik.WinControls.UI.RadListDataItem In uxPlayersSelected.Items
                playerEmails.Add(li.Text)
            Next
            ' The notification goes out once for all chosen players, before any document is
            ' changed, and is skipped when no player is chosen.
            If playerEmails.Count > 0 Then SendEmailNotification(playerEmails)

            For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxAttachDocumentsGridView.SelectedRows
                ' Rows with an empty first cell are skipped, and the document id is read from the
                ' second cell.
                If row.Cells(0).Value <> String.Empty Then
                    'here my reference  to selected rows doc id
                    Dim docid As Long = 0
                    docid = CLng(row.Cells(1).Value)
                    Using ccService = New ccLink.TelteNexClient
                        ' Viewers are deleted before the chosen players are added back, so the
                        ' result replaces the old list rather than merging with it. With no
                        ' players chosen, the delete still runs and nothing is added.
                        ccService.DeleteDocumentViewersByDocumentID(clientId, docid)
                        If playerEmails.Count > 0 Then ccService.AddDocumentViewersByDocumentIDWithDetails(clientId, docid, playerEmails.ToArray, creds.userName, String.Empty)
                    End Using
                End If
            Next
            uxPlayersSelected.Items.Clear()
            ResetPlayersAvailable()
            _UserChanged = False
            uxAttachDocumentsGridView.CurrentRow = Nothing
            ' Selection returns to the first row, which exists because a row had to be selected to
            ' reach this point.
            uxAttachDocumentsGridView.Rows(0).IsSelected = True
            uxAttachDocumentsGridView.Rows(0).IsCurrent = True
        End If
    End Sub

    Private Sub BtnSubmitFileNotesFromPlayers_Click(sender As System.Object, e As System.EventArgs) Handles BtnSubmitFileNotesFromPlayers.Click
        Dim sendTo As New List(Of String)
        Dim sendToString As String = String.Empty

        For Each item As Telerik.WinControls.UI.ListViewDataItem In uxBuyersList2.Items
            If item.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                sendTo.Add(CType(item.DataBoundItem, BuyerSellerInfo).emailAddress)
                sendToString &= CType(item.DataBoundItem, BuyerSellerInfo).emailAddress & ";"
            End If
        Next

        For Each item As Telerik.WinControls.UI.ListViewDataItem In uxSellersList2.Items
            If item.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                sendTo.Add(CType(item.DataBoundItem, BuyerSellerInfo).emailAddress)
                sendToString &= CType(item.DataBoundItem, BuyerSellerInfo).emailAddress & ";"
            End If
        Next
        If uxCBSelectLender.Checked Then
            sendTo.Add(_lenderEmail)
            sendToString &= _lenderEmail & ";"
        End If
        If uxCBSelectRealtor.Checked Then
            sendTo.Add(_customerEmail)
            sendToString &= _customerEmail & ";"
        End If

        If sendTo.Count = 0 Then
            MsgBox("Please select atleast one email recipient.")
            Return
        End If

        ' Counts only the rows the grid currently displays, so a grid whose rows are all filtered
        ' out also stops here.
        If uxFileNotesPlayersGrid.DisplayedRowCount(True) < 1 Then
            MsgBox("No players are listed.")
            Return
        End If

        ' File number, author, author email and player all come from the notes grid's current row,
        ' not from the recipients, and the message body is the text box contents.
        Dim fileNo As String = CType(uxFileNotesPlayersGrid.CurrentRow.DataBoundItem, tblNoteBetweenPlayerAndSettlementAgent).FileNo.Trim
        Dim createdBy As String = CType(uxFileNotesPlayersGrid.CurrentRow.DataBoundItem, tblNoteBetweenPlayerAndSettlementAgent).CreatedBy
        Dim createdByEmailAddress As String = CType(uxFileNotesPlayersGrid.CurrentRow.DataBoundItem, tblNoteBetweenPlayerAndSettlementAgent).CreatedByEmailAddress
        Dim player As String = CType(uxFileNotesPlayersGrid.CurrentRow.DataBoundItem, tblNoteBetweenPlayerAndSettlementAgent).Player

        If APIFunctions.InsertNoteBetweenPlayerAndSettlementAgent(clientId, ccMasterId, fileNo, createdBy, createdByEmailAddress, sendToString, uxPlayersFileNotes.Text, player) Then
            MessageBox.Show("Message sent.")
        Else
            MessageBox.Show("Error sending message.")
        End If

    End Sub

    Private Sub uxFileNotesPlayersGrid_SelectionChanged(sender As Object, e As EventArgs) Handles uxFileNotesPlayersGrid.SelectionChanged
        If uxFileNotesPlayersGrid.CurrentRow Is Nothing Then Return
        ' Submitting without editing sends this loaded message again.
        uxPlayersFileNotes.Text = CType(uxFileNotesPlayersGrid.CurrentRow.DataBoundItem, tblNoteBetweenPlayerAndSettlementAgent).Message
    End Sub

End Class

''' <summary>
''' Bound to the buyer and seller list items, and the file-note handler reads only emailAddress from
''' them.
''' </summary>
Public Class BuyerSellerInfo

    Public Property BsOrder As Integer
    Public Property name As String
    Public Property errors As String
    Public Property sponsored As String
    Public Property emailAddress As String


End Class

Public Class TrackingInfo
    Public Property TrackName As String
    Public Property Started As String
    Public Property Completed As String
End Class

Public Class OrderedItems
    Public Property ItemName As String
    Public Property Ordered As String
    Public Property Critical As String
    Public Property Received As String
End Class

Public Class TemplateList
    Public Property MessageTemplateID As Integer
    Public Property Template As String
    Public Property templateText As String
    Public Property TemplateName As String
    Public Property TemplateType As String
    Public Property SortOrder As Integer
    Public Property ClientID As Integer
    Public Property UserID As String
End Class
