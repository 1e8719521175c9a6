' Handles the rates wizard form's events and defines the data contracts for the question and rate
' calls. Page changes drive the flow: moving to the second page loads questions, and moving to the
' third fetches rates, with the wizard buttons relabelled along the way. Both GetLineNo overloads
' share the MaxLineNo field. They work out the first free line number from existing items once,
' then increment it, and the value carries over between calls until something resets it. The
' results grid blanks zero amounts and colours a row's first cell red when its paid parts don't
' sum to its total.
Imports System.Runtime.Serialization
Imports System.Web.Script.Serialization
Imports CALMENO.BLL
Imports CALMENO.COM.Model
Imports CALMENO.COM.Model.ModelExtensions
Imports CALMENO.COM.Model.Response
Imports CALMENO.DAL.DBF
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports welteTix
Imports dalreZa
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports TelerikExport
Imports Model = IxmeFen.Model
Imports CALMENO.DAL.EDMX.Enums

Partial Public Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' When Hud is false, the current MaxLineNo comes back unchanged. Otherwise the first call
    ''' scans SITMNO values at or above startNum: 801 and 803 with startNum 800 give 804, and the
    ''' next call gives 805.
    ''' </summary>
    Private Function GetLineNo(Hud As Boolean, startNum As Int32?, setlChrgs As List(Of SetlChrgs)) As Integer

        If Hud Then
            If MaxLineNo = Nothing Then
                MaxLineNo = (From i In setlChrgs
                             Where i.SITMNO >= startNum Select i.SITMNO).Max + 1
            Else
                MaxLineNo += 1
            End If
        End If

        Return MaxLineNo
    End Function

    Private Function GetLineNo(Section As String, discItems As List(Of DISCITEM)) As Integer

        If MaxLineNo = Nothing Then
            MaxLineNo = (From i In discItems
                         Where i.SECTION = Section Select i.LINENO).Max() + 1
        Else
            MaxLineNo += 1
        End If
        Return MaxLineNo
    End Function
    Private Sub RadWizard1_SelectedPageChanging(sender As Object, e As SelectedPageChangingEventArgs) _
        Handles RadWizard1.SelectedPageChanging
        If e.NextPage Is Nothing Then Exit Sub
        ' Pages 0, 1 and 2 are the start, questions and rates pages. Each branch relabels the
        ' button that leads onward.
        If e.NextPage Is RadWizard1.Pages(0) Then
            Me.RadWizard1.NextButton.Text = "Questions"
            Exit Sub
        End If
        If e.NextPage Is RadWizard1.Pages(1) Then
            Call GetQuestions()
            Me.RadWizard1.NextButton.Text = "Get Rates"
            Exit Sub
        End If
        If e.NextPage Is RadWizard1.Pages(2) Then

            Me.RadWizard1.FinishButton.Text = "Save Rate"
            Call GetRates()
        End If
    End Sub

    Private Sub CFPBResultsGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) _
        Handles CFPBResultsGrid.CellFormatting
        ' The CellFormatting flag stops the handler from reacting to its own change of the cell
        ' text.
        If Not CellFormatting Then
            If e.Column.Name = "PaidByOthers" OrElse e.Column.Name = "BuyerPaidAt" OrElse e.Column.Name = "BuyerPaidBefore" OrElse e.Column.Name = "SellerPaidAt" OrElse e.Column.Name = "SellerPaidBefore" Then
                ' "$0.00" becomes "0.00", parses to zero, and is shown blank. "$12.50" is left as
                ' it is.
                Dim money = e.CellElement.Text.Replace("$", "")
                If String.IsNullOrEmpty(money) = False Then
                    Dim moneyD As Decimal = Decimal.Parse(money)
                    If moneyD = 0 Then
                        CellFormatting = True
                        e.CellElement.Text = ""
                        CellFormatting = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Website_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Website.LinkClicked
        ' This opens the link text through the shell, so the system's default handler for that
        ' address is used.
        System.Diagnostics.Process.Start(New ProcessStartInfo(Website.Text))
    End Sub

    Private Sub btnPriorRequests_Click(sender As Object, e As EventArgs) Handles btnPriorRequests.Click


    End Sub

    Private Sub CFPBResultsGrid_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles CFPBResultsGrid.CellValueChanged
        If CFPBResultsGrid.CurrentRow Is Nothing = False Then
            Dim di = CType(CFPBResultsGrid.CurrentRow.DataBoundItem, DISCITEM)
            Select Case e.ColumnIndex
                ' Columns 1 to 5 hold the paid parts. With parts 100, 0, 0, 50 and 0 against a
                ' PAIDTOTAL of 200, the sum of 150 turns the first cell red. When the sum matches,
                ' the cell goes back to black.
                Case 1, 2, 3, 4, 5
                    'Now check to see if the values don't add up
                    If (Convert.ToDecimal(di.PAIDATBUY) + Convert.ToDecimal(di.PAIDATSEL) + Convert.ToDecimal(di.PAIDLENDER) + Convert.ToDecimal(di.PAIDPOCBUY) + Convert.ToDecimal(di.PAIDPOCSEL)) <> Convert.ToDecimal(di.PAIDTOTAL) Then
                        CFPBResultsGrid.CurrentRow.Cells(0).Style.ForeColor = Color.Red
                    Else
                        CFPBResultsGrid.CurrentRow.Cells(0).Style.ForeColor = Color.Black
                    End If
            End Select

        End If
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The helper returns the collaboration credentials to use from now on, and these replace
        ' the stored ones.
        credsCollab = CredsHelper.ChangeCollaborationCredentials(FileInfo.Instance.tblclient.ClientId, creds, credsCollab, "Ernst")
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class

<DataContract()>
Public Class ErnstRatesResponse : Inherits Response
    <DataMember()> Public xmlResponse As String

End Class

<DataContract()>
Public Class GetQuestionsResponse : Inherits Response
    <DataMember()> Public questions As List(Of ErnstQuestions)

    <DataMember()> Public Indexes As List(Of ErnstIndex)

End Class
<DataContract()>
Public Class ErnstIndex
    <DataMember()> Public Property County As String
    <DataMember()> Public Property PageRec As String
    <DataMember()> Public Property Juris As String

End Class
<DataContract()>
Public Class ErnstQuestions
    <DataMember()> Public Element As String
    <DataMember()> Public Question As String
    ''' <summary>
    ''' Holds a ValueTypes value as an integer, which tells how Value should be read.
    ''' </summary>
    <DataMember()> Public Type As Int32
    <DataMember()> Public Value As String
    <DataMember()> Public Page As String
    <DataMember()> Public Amount As String

    ''' <summary>
    ''' What Type says the answer is: a Yes/No or a number (this code's numbering; the back end's
    ''' GetQuestions sends it).
    ''' </summary>
    Public Enum ValueTypes
        [String] = 0
        [Boolean] = 1
        FloatingPoint = 2
    End Enum
End Class

''' <summary>
''' Carries the XML payload with the file number and client it belongs to.
''' </summary>
Public Class ErnstRatesRequest
    Public xmlRequest As String
    Public fileNo As String
    Public ClientID As Int32
End Class
