' Shows one of two panels chosen by frmType: a buyer/seller grid for collecting the last four SSN
' digits, or a notes box filled from clear2GoResult. The caller sets args, dbEngine, frmType and
' clear2GoResult before the form loads. When frmType is 0, the records for args(1) are read
' through BsInfoDAL and trimmed to four characters into SSNs, which the grid binds. Choosing a row
' fills the edit fields, and updating writes the typed digits back into SSNs. Submit reads SSNs
' from the grid and sets submitClick before closing; the other buttons close without setting it.
Imports welteTix.ccLink

Public Class RennoMexClear2Gofrm

    Public frmType As Integer = 0
    Public args() As String
    Public dbEngine As DbRoutines = Nothing
    Public SSNs As List(Of BSINFOSSN)
    ''' <summary>
    ''' Stays False unless the form was closed by Submit.
    ''' </summary>
    Public submitClick As Boolean = False
    Public clear2GoResult As C2GoRes

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click

        SSNs = rgBuyersSellers.DataSource
        submitClick = True
        Me.Close()

    End Sub

    Private Sub RennoMexClear2Go_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The title uses args(1) trimmed, but the record lookup uses it untrimmed. When frmType is
        ' 0, args needs at least three entries.
        Text = "Services Gateway - Clear2Go (JALROVIO) - " + args(1).Trim
        If frmType = 0 Then
            pnlData.Visible = False
            pnlSSN.Visible = True
            Dim bsf As New BsInfoDAL(args(2), dbEngine)
            Dim bsl As List(Of BSINFO) = bsf.GetRecord(args(1))
            SSNs = New List(Of BSINFOSSN)
            For Each bs As BSINFO In bsl
                Dim bsSsn As New BSINFOSSN
                bsSsn.BSFLAG = bs.BSFLAG
                bsSsn.BSORDER = bs.BSORDER
                bsSsn.BSNAME = bs.BSNAME
                If bs.BSFLAG = "B" Then
                    bsSsn.TYPE = "Buyer " & bs.BSORDER
                Else
                    bsSsn.TYPE = "Seller " & bs.BSORDER
                End If
                If Not String.IsNullOrEmpty(bs.BSSSNTAXID) Then
                    ' Keeps only the last four characters, so "123456789" becomes "6789". A value
                    ' of four characters or fewer is kept whole, and an empty one leaves SSN
                    ' unset.
                    If bs.BSSSNTAXID.Length > 4 Then
                        bsSsn.SSN = bs.BSSSNTAXID.Substring(bs.BSSSNTAXID.Length - 4, 4)
                    Else
                        bsSsn.SSN = bs.BSSSNTAXID
                    End If
                End If
                SSNs.Add(bsSsn)
            Next
            rgBuyersSellers.DataSource = SSNs
        Else
            pnlData.Visible = True
            pnlSSN.Visible = False
            If clear2GoResult IsNot Nothing Then
                txtNotes.Text = clear2GoResult.notes
            End If
        End If

    End Sub

    Private Sub btnUpdateSSN_Click(sender As Object, e As EventArgs) Handles btnUpdateSSN.Click

        Dim bSsn As BSINFOSSN = rgBuyersSellers.SelectedRows(0).DataBoundItem
        ' The selected row's own item receives the new value, even when two parties share a name.
        Dim updateBsssn As BSINFOSSN = SSNs.Where(Function(i) i Is bSsn).FirstOrDefault
        ' Underscores are removed before the length check, so a partial entry like "12__" counts
        ' as 2 characters and is rejected.
        Dim ssn As String = txtSSN.Text.Replace("_", "")
        If ssn.Length < 4 Then
            MsgBox("Please enter last 4 digits of SSN", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        updateBsssn.SSN = ssn
        ' Clearing DataSource before assigning the same list again makes the grid rebind and show
        ' the edited value.
        rgBuyersSellers.DataSource = Nothing
        rgBuyersSellers.DataSource = SSNs

    End Sub

    Private Sub rgBuyersSellers_SelectionChanged(sender As Object, e As EventArgs) Handles rgBuyersSellers.SelectionChanged

        ' With no selection the update button is disabled, so btnUpdateSSN_Click reads
        ' SelectedRows(0) only when a row is selected.
        If rgBuyersSellers.SelectedRows Is Nothing OrElse rgBuyersSellers.SelectedRows.Count = 0 Then
            txtName.Text = String.Empty
            txtSSN.Value = String.Empty
            btnUpdateSSN.Enabled = False
            Exit Sub
        End If
        Dim bSsn As BSINFOSSN = rgBuyersSellers.SelectedRows(0).DataBoundItem
        txtName.Text = bSsn.BSNAME
        txtSSN.Value = String.Empty
        ' The box shows the last four characters only if they are numeric. A stored "12AB" leaves
        ' it empty while the name still shows.
        If Not String.IsNullOrEmpty(bSsn.SSN) AndAlso bSsn.SSN.Length >= 4 Then
            Dim num As String = bSsn.SSN.Substring(bSsn.SSN.Length - 4, 4)
            If IsNumeric(num) Then
                txtSSN.Value = num
            End If
        End If
        btnUpdateSSN.Enabled = True

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
End Class
