' Works out a fee for each party on a title file from the property's state, and collects
' closing-letter charges for the file from either its disclosure items or its settlement charges.
' It also handles the remittance form's grid, button and date-picker events. GetFeeAmount shares
' the cplFees list with the rest of the form and marks entries used as it hands them out, so the
' order of its calls decides which fee each caller gets. The partner field switches on behaviour
' specific to WestCor. The form will not close while any of its three background workers is busy.
Imports System.ComponentModel
Imports welteTix.Models
Imports System.Security.Cryptography
Imports Telerik.Export
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports TXTextControl.DocumentServer.PDF.Fonts
Imports welteTix.Exceptions
Imports welteTix.ccLink
Imports welteTix.clsDataConversionService
Imports CefSharp
Imports System.Xml.Serialization
Imports Microsoft.WindowsAzure.Storage
Imports Spire.Pdf
Imports Spire.Pdf.Graphics

Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

#Region "Background Workers"
#End Region

    ''' <summary>
    ''' Returns a fixed amount for each listed two-letter state code, and for AL, OH and IL also
    ''' picks by party. For example, "IL" with "Buyer" gives 50 on a refinance and 25 otherwise, and
    ''' "OH" with "Seller" gives 55. A state code that is not listed, Nothing included, falls to the
    ''' shared cplFees list.
    ''' </summary>
    Private Function GetFeeAmount(ByVal propState As String, ByVal Covparty As String, ByVal isRefiance As Boolean) As Decimal
        If (Covparty Is Nothing) Then
            Covparty = String.Empty
        End If
        ' Lowercasing makes the party checks case-insensitive. "lender" and "seller" must match
        ' exactly, while the buyer check is a substring match, so "Buyer's Lender" counts as a
        ' buyer.
        Covparty = Covparty.ToLower()
        Dim result As Decimal
        ' Starts at zero, so a party that matches none of the branches in AL, OH or IL gets 0.
        Dim stateamount As Decimal = 0.0
        Select Case propState
            Case "AL"

                ' In AL the lender and the buyer each pay 25 and the seller pays 50.
                If Covparty = "lender" Then
                    stateamount = 25
                ElseIf Covparty.Contains("buyer") Then
                    stateamount = 25
                ElseIf Covparty = "seller" Then
                    stateamount = 50
                End If
                result = stateamount
            Case "AZ", "CO", "CT", "MO", "NV", "UT"
                stateamount = 25
                result = stateamount
            Case "NJ"
                stateamount = 75
                result = stateamount
            Case "SC"
                stateamount = 20
                result = stateamount
            Case "VA"
                stateamount = 35
                result = stateamount
            ' The group's default of 25 applies only to AR, ID, IA, LA, ME, NE, NH and VT. MD, PA,
            ' RI, TN and WV return their own amounts early, so they skip that default.
            Case "AR", "ID", "IA", "LA", "ME", "MD", "NE", "NH", "PA", "RI", "TN", "VT", "WV"
                If propState = "MD" Then
                    stateamount = 45
                    result = stateamount
                    Return result
                End If
                If propState = "PA" Then
                    stateamount = 125
                    result = stateamount
                    Return result
                End If

                If propState = "RI" Then
                    stateamount = 35
                    result = stateamount
                    Return result
                End If
                If propState = "TN" Then
                    stateamount = 50
                    result = stateamount
                    Return result
                End If


                If propState = "WV" Then
                    stateamount = 50
                    result = stateamount
                    Return result
                End If
                stateamount = 25
                result = stateamount
            Case "DE"
                stateamount = 75
                result = stateamount
            Case "DC", "GA", "MS"
                stateamount = 50
                result = stateamount
            Case "OH"
                ' In OH the amount depends on the party: lender 40, buyer 20, seller 55.
                If Covparty = "lender" Then
                    stateamount = 40
                ElseIf Covparty.Contains("buyer") Then
                    stateamount = 20
                ElseIf Covparty = "seller" Then
                    stateamount = 55
                End If
                result = stateamount

            ' Only the buyer's amount depends on isRefiance; the lender pays 40 and the seller 50
            ' either way.
            Case "IL"
                If Covparty = "lender" Then
                    stateamount = 40
                ElseIf Covparty.Contains("buyer") Then
                    If isRefiance Then
                        stateamount = 50
                    Else
                        stateamount = 25
                    End If
                ElseIf Covparty = "seller" Then
                    stateamount = 50
                End If
                result = stateamount
            ' Takes the first entry in cplFees not yet used and flags it, so each call for an
            ' unlisted state moves one step down the list. Once every entry is used, this returns
            ' 0. The flags stay set between calls, so calling twice for the same party uses up two
            ' entries. cplFees must be set before this branch runs.
            Case Else
                Dim temp As CPLFee = cplFees.Where(Function(i) Not i.used).FirstOrDefault
                If (Not temp Is Nothing) Then
                    temp.used = True
                    result = temp.Fee
                Else
                    result = stateamount
                End If
        End Select
        Return result
    End Function
    ''' <summary>
    ''' Turns disclosure items into name/amount pairs, keeping the list order. A Nothing list gives
    ''' an empty result, and each item's PAIDATBUY is read through .Value.
    ''' </summary>
    Private Function GetNamevalue(ByVal di As List(Of DISCITEM)) As List(Of CPLFee)
        Dim result As New List(Of CPLFee)
        If di Is Nothing Then
            Return result
        End If
        For Each item As DISCITEM In di
            result.Add(New CPLFee(item.DESCNAME, item.PAIDATBUY.Value))
        Next
        Return result
    End Function
    ''' <summary>
    ''' Does the same for settlement charges, using SITMDESC as the name and SITMTOTAL.Value as the
    ''' amount; a Nothing list again gives an empty result.
    ''' </summary>
    Private Function GetNamevaluesetl(ByVal di As List(Of SETLCHRG)) As List(Of CPLFee)
        Dim result As New List(Of CPLFee)
        If di Is Nothing Then
            Return result
        End If
        For Each item As SETLCHRG In di
            result.Add(New CPLFee(item.SITMDESC, item.SITMTOTAL.Value))
        Next
        Return result
    End Function
    ''' <summary>
    ''' Fees are collected in a fixed order: protection letter, service letter, "cpl", then "csl".
    ''' GetFeeAmount uses them in that order. A charge matched by an earlier filter is not added
    ''' again by a later one.
    ''' </summary>
    Private Function GetCPLFee(ByVal ccm As CCMASTER) As List(Of CPLFee)
        Dim result As New List(Of CPLFee)
        Dim tmp As List(Of DISCITEM)
        ' When USENEWHUD is 2, charges come from the file's disclosure items; any other value
        ' reads its settlement charges instead. Both are loaded by FILENO using args(2) and
        ' dbEngine.
        If ccm.USENEWHUD = 2 Then
            Dim discitmSvc As New DiscItemsDAL(args(2), dbEngine)
            Dim disclist = discitmSvc.GetRecord(ccm.FILENO)

            ' Case-insensitive substring search, so "Closing Protection Letter Fee" matches.
            tmp = disclist.Where(Function(i)
                                     Return i.DESCNAME.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) > -1
                                 End Function).ToList()
            If (Not tmp Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevalue(tmp)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            tmp = disclist.Where(Function(i)
                                     Return i.DESCNAME.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) > -1
                                 End Function).ToList()
            If (Not tmp Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevalue(tmp)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            ' "closing protection letter" does not itself contain "cpl", so the exclusions matter
            ' only for names that also spell out a phrase. "CPL - Closing Protection Letter" is
            ' taken by the first filter and skipped here.
            tmp = disclist.Where(Function(i)
                                     Return i.DESCNAME.IndexOf("cpl", 0, StringComparison.OrdinalIgnoreCase) > -1 AndAlso
                                         i.DESCNAME.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                         i.DESCNAME.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) = -1
                                 End Function).ToList()
            If (Not tmp Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevalue(tmp)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            ' A name holding both abbreviations, such as "CPL/CSL", belongs to the "cpl" group,
            ' and this filter skips it.
            tmp = disclist.Where(Function(i)
                                     Return i.DESCNAME.IndexOf("csl", 0, StringComparison.OrdinalIgnoreCase) > -1 AndAlso
                                         i.DESCNAME.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                         i.DESCNAME.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                         i.DESCNAME.IndexOf("cpl", 0, StringComparison.OrdinalIgnoreCase) = -1
                                 End Function).ToList()
            If (Not tmp Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevalue(tmp)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
        Else
            ' Runs the same four filters in the same order as the disclosure branch, so the order
            ' of the result does not depend on USENEWHUD.
            Dim setlSvc As New SetlChrgsDAL(args(2), dbEngine)
            Dim setlChrgs = setlSvc.GetRecord(ccm.FILENO)
            Dim templist As List(Of SETLCHRG)

            templist = setlChrgs.Where(Function(i)
                                           Return i.SITMDESC.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) > -1
                                       End Function).ToList()
            If (Not templist Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevaluesetl(templist)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            templist = setlChrgs.Where(Function(i)
                                           Return i.SITMDESC.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) > -1
                                       End Function).ToList()
            If (Not templist Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevaluesetl(templist)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            templist = setlChrgs.Where(Function(i)
                                           Return i.SITMDESC.IndexOf("cpl", 0, StringComparison.OrdinalIgnoreCase) > -1 AndAlso
                                               i.SITMDESC.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                               i.SITMDESC.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) = -1
                                       End Function).ToList()
            If (Not templist Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevaluesetl(templist)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If
            templist = setlChrgs.Where(Function(i)
                                           Return i.SITMDESC.IndexOf("csl", 0, StringComparison.OrdinalIgnoreCase) > -1 AndAlso
                                               i.SITMDESC.IndexOf("closing protection letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                               i.SITMDESC.IndexOf("closing service letter", 0, StringComparison.OrdinalIgnoreCase) = -1 AndAlso
                                               i.SITMDESC.IndexOf("cpl", 0, StringComparison.OrdinalIgnoreCase) = -1
                                       End Function).ToList()
            If (Not templist Is Nothing) Then
                Dim tmp2 As List(Of CPLFee) = GetNamevaluesetl(templist)
                If tmp2.Count > 0 Then
                    result.AddRange(tmp2)
                End If
            End If

        End If
        Return result
    End Function
    ''' <summary>
    ''' The partner "WestCor" is sent under the source name "WestcorTitleSearch"; any other partner
    ''' name is passed on unchanged. The response from the authentication call is handed to the
    ''' credential-change call.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        Dim source As String = partner
        If (partner = "WestCor") Then
            source = "WestcorTitleSearch"
        End If
        Dim credResp = HelperFunctions.AuthenticateCollaborationCredentials(ClientID, Me.creds, source)
        credResp = HelperFunctions.ChangeCollaborationCredentials(ClientID, Me.creds, credResp, source)
    End Sub

    Private Sub btnRemittanceHistory_Click(sender As Object, e As EventArgs) Handles btnRemittanceHistory.Click
        ' Close goes through the Closing handler, which can cancel it while a worker is busy. The
        ' history dialog opens either way.
        Me.Close()
        Dim RemittanceHistory As New RemittanceHistory
        Dim orderNumber As String = String.Empty
        ' An order number is taken only while the message grid is shown, and its DataSource must
        ' then be a List(Of ExportExcel) for the cast to work. Otherwise the number stays empty.
        If (rgMessage.Visible) Then
            ' In VB a Nothing string equals String.Empty, so rows whose orderNumber is Nothing are
            ' skipped as well as empty ones.
            orderNumber = CType(rgMessage.DataSource, List(Of ExportExcel)).Where(Function(i) i.orderNumber <> String.Empty).Select(Function(i) i.orderNumber).FirstOrDefault
        End If
        RemittanceHistory.partner = partner
        ' The history dialog opens with both dates set to today.
        RemittanceHistory.FromDate = Date.Now.Date
        RemittanceHistory.ToDate = Date.Now.Date
        RemittanceHistory.orderNumber = orderNumber
        RemittanceHistory.args = args
        RemittanceHistory.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves both grids and only sets summary rows to a height of 40.
    ''' </summary>
    Private Sub rgMessage_ViewRowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxFilesList.ViewRowFormatting, rgMessage.ViewRowFormatting

        If e.RowElement.RowInfo.[GetType]() Is GetType(GridViewSummaryRowInfo) Then
            e.RowElement.RowInfo.Height = 40
        End If
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub uxFromDate_KeyUp(sender As Object, e As KeyEventArgs) Handles uxFromDate.KeyUp, uxToDate.KeyUp
        ' Pressing T in either date picker sets that picker to today; the key is handled through
        ' the sender, so both pickers share this code.
        If (e.KeyCode = Keys.T) Then
            CType(sender, RadDateTimePicker).Value = Date.Today
        End If
    End Sub

    Private Sub JALROVIORemittanceList_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Cancelling here blocks every way of closing the form while work is running, the Close
        ' button and the history button included.
        If (_remittanceListThread.IsBusy OrElse _submitremittancePartialThread.IsBusy OrElse _submitremittanceThread.IsBusy) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub uxFilesList_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFilesList.CellFormatting
        ' For WestCor, a row's Select checkbox can be used only when the row has at least one
        ' document.
        If (e.CellElement.ColumnInfo.Name = "Select") AndAlso partner = "WestCor" Then
            Dim ExportObj = CType(e.Row.DataBoundItem, ExportExcel)
            If (ExportObj.DocsCount = 0) Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        End If
        If (e.CellElement.ColumnInfo.Name = "Docs") Then
            ' The exact type check leaves out cell elements that derive from
            ' GridCommandCellElement.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim gv As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
                If gv IsNot Nothing Then
                    ' This assumes the cell's first child is a RadButtonElement. When that button
                    ' has an image, its fill and border are collapsed so only the image shows.
                    If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        gv.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                        gv.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                    End If
                End If
            End If
        End If
        If (e.CellElement.ColumnInfo.Name = "Select") AndAlso partner = "WestCor" Then
            Dim ExportObj = CType(e.Row.DataBoundItem, ExportExcel)
            If policyDocs IsNot Nothing Then
                ' Documents are keyed by file number, as the Docs command stores them.
                Dim docNames = policyDocs.Where(Function(i) i.Item1 = ExportObj.FileNo).Select(Function(i) i.Item2).FirstOrDefault
                If (docNames Is Nothing OrElse docNames.Count = 0) Then
                    ' Unticks this row when it has no documents.
                    e.Row.Cells("Select").Value = False
                End If
            End If

        End If
    End Sub

    Private Sub uxFilesList_ValueChanged(sender As Object, e As EventArgs) Handles uxFilesList.ValueChanged
        ' When the value changes while the first column is current, the current row is cleared.
        If uxFilesList.CurrentColumn.Index = 0 Then
            uxFilesList.CurrentRow = Nothing
        End If
    End Sub
End Class
