Imports System.Data.SqlClient
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressDifferences
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click

        ' Rows holds every data row, including rows hidden by filtering, so those get ticked as
        ' well.
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows

            ' Assumes column 0 is the selection checkbox; moving columns would write True into
            ' another field.
            row.Cells(0).Value = True

        Next

    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click

        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows

            row.Cells(0).Value = False

        Next

    End Sub

End Class
