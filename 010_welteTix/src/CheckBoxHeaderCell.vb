Imports Telerik.WinControls.UI

''' <summary>
''' Header cell of CustomCheckBoxColumn: a check box that checks or clears the column in every row.
''' </summary>
Public Class CheckBoxHeaderCell
    Inherits GridHeaderCellElement

    Private checkBox As RadCheckBoxElement

    Public Sub New(column As GridViewColumn, row As GridRowElement)
        MyBase.New(column, row)
    End Sub

    Protected Overrides Sub CreateChildElements()
        MyBase.CreateChildElements()
        checkBox = New RadCheckBoxElement()
        AddHandler checkBox.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
        Children.Add(checkBox)
    End Sub

    Private Sub checkBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs)
        For Each row As GridViewRowInfo In ColumnInfo.OwnerTemplate.Rows
            row.Cells(ColumnInfo.Name).Value = checkBox.IsChecked
        Next
    End Sub

End Class
