Imports welteTix.ccLink
Public Class GarbeTixUpdateOptions
    'Command line parameters
    'args(0) = ccDBEngine command
    'args(1) = Order Number
    'args(2) = ccDBEngine version 
    'args(3) = ccDBEngine Connection String
    ' Args(4) = Connection String
    ' Args(5) = UNix Brokerage number
    ' args(6) = UNIX Branch number
    Public args As String()

    Property UseCPL As Boolean
    Property CPLAddress As String

    Dim entccMaster As CCMASTER = Nothing

    Public dbEngine As DbRoutines = Nothing
    Private Sub GarbeTixUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is outside the Try, so args must be set before the form is shown.
        Text = "Services Gateway - Agents/National CPLs & Jackets - Update- " & args(1).Trim
        Using New WaitCursor

            Try
                ' On failure entccMaster stays Nothing. GarbeTixCPLAddress reads the record
                ' again anyway.
                entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1))
            Catch ex As Exception
                MessageBox.Show("Could Not load Data" & vbCrLf & ex.Message)
            End Try

        End Using
    End Sub

    Public Sub LoadGUIValues()
        ' When UseCPL is True this raises ToggleStateChanged, which also builds the address. The
        ' call below covers the False case, where no event fires.
        uxInvestorUseCPL.Checked = UseCPL

        GarbeTixCPLAddress()
    End Sub

    Public Sub GetGarbeTixEndorsements(APIParameters As String)

        Dim request As System.Net.WebRequest = Nothing

        Try

            ' APIParameters is appended as given, so the caller must URL-encode it.
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/New/CPLJacket/GarbeTix/GetEndorsements?" + APIParameters))
            request.Method = "Get"
            ' 60000 ms, which is 60 seconds.
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim JSONSerializer As New System.Web.Script.Serialization.JavaScriptSerializer()

            ' Lifts the serializer's default length limit so a long endorsement list still
            ' deserializes.
            JSONSerializer.MaxJsonLength = Int32.MaxValue

            Dim menuDataSource As newGarbeTixMenuResponse = Nothing

            Using sr As New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                Dim JSONResultStream As String = sr.ReadToEnd()

                menuDataSource = JSONSerializer.Deserialize(Of newGarbeTixMenuResponse)(JSONResultStream)

            End Using

            uxJacketEndorsementsRadGridView.DataSource = menuDataSource.menuData
        Catch ex As Exception
            MessageBox.Show("Could Not load Endorsements" & vbCrLf & ex.Message)
        End Try
    End Sub

    Public Function GetEndorsementList() As List(Of agEndorsement)
        GetEndorsementList = New List(Of agEndorsement)

        For Each gv As Telerik.WinControls.UI.GridViewRowInfo In uxJacketEndorsementsRadGridView.Rows
            ' A cell that was never ticked compares as 0, so only ticked rows are returned.
            If gv.Cells("colSelected").Value <> 0 Then

                Dim entNewEndorsement As New agEndorsement
                entNewEndorsement.void = New agEndorsementVoid
                entNewEndorsement.product_type = gv.Cells("Name").Value
                entNewEndorsement.product_id = gv.Cells("colID").Value
                entNewEndorsement.product_type_id = gv.Cells("colProductTypeID").Value
                entNewEndorsement.void.request = False
                entNewEndorsement.tps_prices = New agEndorsementTpsPrices
                entNewEndorsement.tps_prices.discount = gv.Cells("colDiscount").Value
                entNewEndorsement.tps_prices.gross = gv.Cells("colGross").Value
                entNewEndorsement.tps_prices.net = gv.Cells("colNet").Value
                entNewEndorsement.tps_prices.remittance = gv.Cells("colRemittance").Value
                entNewEndorsement.tps_prices.retained = gv.Cells("colRetained").Value
                GetEndorsementList.Add(entNewEndorsement)
            End If
        Next

    End Function

    Public Sub SelectEndorsements(SelectedEndorsements As List(Of tblGarbeTixOrderEndorsement))

        For Each nendors As tblGarbeTixOrderEndorsement In SelectedEndorsements

            For Each gv As Telerik.WinControls.UI.GridViewRowInfo In uxJacketEndorsementsRadGridView.Rows

                ' Compares against the ID as text because the grid cell is bound from JSON. Exit
                ' For ticks only the first matching row. This needs the grid filled by
                ' GetGarbeTixEndorsements first, or nothing is ticked.
                If gv.Cells("colProductTypeID").Value = nendors.productTypeID.ToString Then
                    gv.Cells("colSelected").Value = True
                    gv.Cells("colNet").Value = nendors.tpsPriceNet
                    gv.Cells("colRemittance").Value = nendors.tpsPriceRemittance
                    Exit For
                End If

            Next

        Next

        'Let's get the actual TI Endorsements from ccDBEngine
        'There can be endorsements on the order that have been updated by users on the front end that are not transferred back to the TPS stuff 
        'If a user makes TI Adjustments.
        Dim TiEndorsements As List(Of TIENDORSEMENT) = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(args(1))

        For Each tiEnd As TIENDORSEMENT In TiEndorsements

            ' Rows already ticked from the saved order keep their saved prices.
            Dim matchedRow = EndorsementRow(uxJacketEndorsementsRadGridView.Rows.Where(Function(gv) gv.Cells("colSelected").Value <> True), tiEnd.ENDNAME)
            If matchedRow IsNot Nothing Then
                matchedRow.Cells("colNet").Value = tiEnd.PREMIUMDLR
                matchedRow.Cells("colRemittance").Value = tiEnd.REMITDLR
            End If

        Next

    End Sub

    ''' <summary>
    ''' The row that takes an endorsement's prices: the one whose Name equals endName, ignoring case,
    ''' else the only one whose Name contains it. Nothing when none or several do, or endName is empty.
    ''' </summary>
    Friend Shared Function EndorsementRow(rows As IEnumerable(Of Telerik.WinControls.UI.GridViewRowInfo), endName As String) As Telerik.WinControls.UI.GridViewRowInfo
        If String.IsNullOrEmpty(endName) Then Return Nothing
        endName = endName.ToLower
        Dim matchedRow As Telerik.WinControls.UI.GridViewRowInfo = Nothing
        Dim matchCount As Integer = 0
        For Each row In rows
            If row.Cells("Name").Value.ToString.ToLower.Contains(endName) Then
                If row.Cells("Name").Value.ToString.ToLower = endName Then Return row
                matchedRow = row
                matchCount += 1
            End If
        Next
        Return If(matchCount = 1, matchedRow, Nothing)
    End Function

    ''' <summary>
    ''' The parameter args hides the field args here, so use Me.args for the command-line values.
    ''' </summary>
    Private Sub uxInvestorUseCPL_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxInvestorUseCPL.ToggleStateChanged
        GarbeTixCPLAddress()

    End Sub

    Private Sub GarbeTixCPLAddress()

        Dim InvestorCplAddress As String = String.Empty

        Using New WaitCursor
            Try
                entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1))
                If uxInvestorUseCPL.Checked Then
                    ' The second street line is added only when present, so a blank line adds no
                    ' extra space.
                    If Not String.IsNullOrEmpty(entccMaster.CPLSTRET2) Then
                        InvestorCplAddress = entccMaster.CPLNAME & " " & entccMaster.CPLSTRET1 & " " & entccMaster.CPLSTRET2 & " " & entccMaster.CPLCITY & ", " & entccMaster.CPLSTATE & " " & entccMaster.CPLZIP
                    Else
                        InvestorCplAddress = entccMaster.CPLNAME & " " & entccMaster.CPLSTRET1 & " " & entccMaster.CPLCITY & ", " & entccMaster.CPLSTATE & " " & entccMaster.CPLZIP
                    End If
                Else
                    If String.IsNullOrEmpty(entccMaster.LENDSTRET2) Then
                        InvestorCplAddress = entccMaster.LENDNAME & " " & entccMaster.LENDSTRET1 & " " & entccMaster.LENDCITY & ", " & entccMaster.LENDSTATE & " " & entccMaster.LENDZIP
                    Else
                        InvestorCplAddress = entccMaster.LENDNAME & " " & entccMaster.LENDSTRET1 & " " & entccMaster.LENDSTRET2 & " " & entccMaster.LENDCITY & ", " & entccMaster.LENDSTATE & " " & entccMaster.LENDZIP
                    End If
                End If

                uxInvestorCPLAddress.Text = InvestorCplAddress

            Catch ex As Exception
                MessageBox.Show("Could Not load Data" & vbCrLf & ex.Message)
            End Try
        End Using
    End Sub

End Class
