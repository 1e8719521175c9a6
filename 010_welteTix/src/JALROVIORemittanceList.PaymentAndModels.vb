' Opens an AddDocuments dialog when the grid's Docs command cell is clicked. It remembers the
' chosen documents per file number in policyDocs, then writes the document count and a selected
' flag back onto the matching ExportExcel row before rebinding the grid. A separate button
' launches a remittance web page through the shell and falls back to iExplore.exe if that start
' throws. The grid's rows are ExportExcel objects, and a custom summary item totals remit amount,
' premium or a row count over the checked rows.
Imports welteTix.EO
Imports welteTix.EO.ImportData
Imports welteTix.ccLink
Imports welteTix.ccLinkEO
Imports welteTix.ccLinkEO.EOSession
Imports welteTix.ccLinkEO.EOTran
Imports System.IO
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports CefSharp.WinForms
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization
Imports TXTextControl

Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Only the "Docs" command column is handled, so clicks in any other command column do nothing
    ''' here.
    ''' </summary>
    Private Sub uxFilesList_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxFilesList.CommandCellClick
        Dim selectedDocument As ExportExcel = e.Row.DataBoundItem
        Dim columnName As String = e.Column.Name
        If columnName = "Docs" Then

            Dim AddDocuments As New AddDocuments
            AddDocuments.clientId = ClientID
            AddDocuments.ccMasterId = selectedDocument.ccMasterID
            AddDocuments.partner = partner
            AddDocuments.docsInCloud = docsInCloud
            AddDocuments.args = args
            AddDocuments.orderNumber = selectedDocument.orderNumber
            AddDocuments.fileno = selectedDocument.FileNo
            AddDocuments.creds = creds
            If policyDocs IsNot Nothing Then
                ' If policyDocs has no tuple for this FileNo, FirstOrDefault returns Nothing and
                ' the dialog opens with no prior selection.
                AddDocuments.selectedDocs = policyDocs.Where(Function(i) i.Item1 = selectedDocument.FileNo).Select(Function(i) i.Item2).FirstOrDefault
            Else
                ' Creating the list here lets the Where, Remove and Add calls below run without a
                ' null check on later clicks.
                policyDocs = New List(Of Tuple(Of String, List(Of AttachDocuments)))
            End If
            AddDocuments.ShowDialog()
            ' Removing the earlier entry keeps one tuple per file number, so the Add below
            ' replaces the old selection instead of duplicating it.
            If policyDocs.Where(Function(i) i.Item1 = selectedDocument.FileNo).Count > 0 Then
                policyDocs.Remove(policyDocs.Where(Function(i) i.Item1 = selectedDocument.FileNo).FirstOrDefault)
            End If
            ' Whatever the dialog left in selectedDocs is stored after ShowDialog returns, even
            ' when it is Nothing.
            policyDocs.Add(New Tuple(Of String, List(Of AttachDocuments))(selectedDocument.FileNo, AddDocuments.selectedDocs))
            Dim file As ExportExcel = dataSource.Where(Function(i) i.FileNo = selectedDocument.FileNo).FirstOrDefault
            ' For example, three chosen documents give DocsCount 3 and Selected True, while an
            ' empty or Nothing list resets the row to 0 and False.
            If AddDocuments.selectedDocs IsNot Nothing AndAlso AddDocuments.selectedDocs.Count > 0 Then
                file.DocsCount = AddDocuments.selectedDocs.Count
                file.Selected = True

            Else
                file.DocsCount = 0
                file.Selected = False
            End If
            ' Clearing DataSource before assigning the same list again forces the grid to rebind
            ' and show the changed row values.
            uxFilesList.DataSource = Nothing
            uxFilesList.DataSource = dataSource
            AddDocuments.Dispose()
        End If
    End Sub
    Private Sub btnFaticpayment_Click(sender As Object, e As EventArgs) Handles btnFaticpayment.Click

        Dim sInfo = New System.Diagnostics.ProcessStartInfo("https://agency.myrennomex.com/MyRemittancesGUI/MyRemittance.aspx")

        ' With UseShellExecute and the "open" verb, the URL is handed to whatever the system uses
        ' to open web addresses.
        sInfo.UseShellExecute = True

        sInfo.Verb = "open"


        Try

            Process.Start(sInfo)

        Catch ex As Exception

            ' This runs only if the shell start throws, and it passes the same address straight to
            ' iExplore.exe.
            Process.Start("iExplore.exe", "https://agency.myrennomex.com/MyRemittancesGUI/MyRemittance.aspx")

        End Try
    End Sub

End Class

Public Class remittance
    Public Property RemitType As String
    Public Property RemitAmount As Decimal
    Public Property Premium As Decimal
    Public Property FileNo As String
    Public Property Propertystate As String
End Class

Public Class ExportExcel
    Public Property FileNo As String
    Public Property ccMasterID As Long
    Public Property Message As String
    Public Property orderNumber As String
    Public Property readyToRemit As Boolean
    Public Property PropertyAddress As String
    Public Property TrackingNo As String
    Public Property RemitAmount As Decimal
    Public Property TotalPremium As Decimal
    Public Property PolicyDate As Date
    Public Property DocsCount As Integer = 0
    Public Property LoanDocs As List(Of AttachDocuments)
    Public Property ownerDocs As List(Of AttachDocuments)
    Public Property Selected As Boolean = False

End Class

Public Class CustomSummaryItem
    Inherits GridViewSummaryItem

    Public Property valuetoReturn As String

    ''' <summary>
    ''' Walks the child rows and counts only those whose first cell is True; valuetoReturn then
    ''' chooses the sum of RemitAmount, the sum of TotalPremium, or otherwise the count. For
    ''' example, two checked rows with remit 100 and 50 give 150 for "TotalRemit" and 2 for any
    ''' other value.
    ''' </summary>
    Public Overrides Function Evaluate(ByVal row As Telerik.WinControls.UI.IHierarchicalRow) As Object

        Dim TotalRemit As Decimal = 0
        Dim cnt As Integer = 0
        Dim totalPremium As Decimal = 0

        For Each childRow As GridViewRowInfo In row.ChildRows

            ' DirectCast requires each child's DataBoundItem to be an ExportExcel, or it throws.
            If childRow.Cells(0).Value = True Then
                TotalRemit = TotalRemit + DirectCast(childRow.DataBoundItem, ExportExcel).RemitAmount
                totalPremium = totalPremium + DirectCast(childRow.DataBoundItem, ExportExcel).TotalPremium
                cnt = cnt + 1
            End If
        Next
        If valuetoReturn = "TotalRemit" Then
            Return TotalRemit
        ElseIf valuetoReturn = "TotalPremium" Then
            Return totalPremium
        Else
            Return cnt
        End If


    End Function
End Class

<DataContract>
Public Class CPLStates
    Inherits Response
    ''' <summary>
    ''' DataMember marks states for data contract serialization on this DataContract type.
    ''' </summary>
    <DataMember>
    Public Property states As List(Of String)
End Class

Public Class CPLFee
    Public Property DiscItem As String
    ''' <summary>
    ''' A new fee always starts with used set to False.
    ''' </summary>
    Public Sub New(_discItem As String, _fee As Decimal)
        Me.DiscItem = _discItem
        Me.Fee = _fee
        Me.used = False
    End Sub
    Public Property used As Boolean
    Public Property Fee As Decimal
End Class
