''' <summary>
''' Stand-in for the Escrow Trax window that 009's Options menu opens: what it showed stood nowhere
''' (only its data contracts, tblFidelityEscrowTrax, are here), so it is a plain window that says so.
''' </summary>
Partial Public Class ccData

    Public Sub ShowEscrowTrax(clientNo As String, dataPath As String)
        Using frm As New Telerik.WinControls.UI.RadForm With {.Text = "Escrow Trax", .ClientSize = New Size(360, 100), .StartPosition = FormStartPosition.CenterScreen}
            frm.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10), .Text = "No Escrow Trax data is available here."})
            frm.ShowDialog()
        End Using
    End Sub

End Class
