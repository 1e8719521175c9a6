Imports Telerik.WinControls.UI

''' <summary>
''' Checkbox column whose header row uses CheckBoxHeaderCell in place of the standard header cell.
''' </summary>
Public Class CustomCheckBoxColumn
    Inherits GridViewCheckBoxColumn

    Public Overrides Function GetCellType(ByVal row As GridViewRowInfo) As Type
        ' Always return the custom header cell type for the header row.
        If TypeOf row Is GridViewTableHeaderRowInfo Then
            Return GetType(CheckBoxHeaderCell)
        End If
        ' Use base logic for all other rows.
        Return MyBase.GetCellType(row)
    End Function

End Class
