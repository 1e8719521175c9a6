Imports welviLix.WF
Imports Telerik.WinControls.UI

' The two grid handlers that WorkflowAdminEdit's constructor attaches.
Partial Public Class WorkflowAdminEdit

    ''' <summary>
    ''' Selecting an area opens its Assign/Re-assign cell, the grid's only editable column.
    ''' </summary>
    Private Sub rgFileWorkflow_SelectionChanged(sender As Object, e As EventArgs)
        If rgFileWorkflow.CurrentRow Is Nothing OrElse rgFileWorkflow.CurrentRow.DataBoundItem Is Nothing Then Return
        rgFileWorkflow.CurrentColumn = rgFileWorkflow.Columns("AssignedUser")
        rgFileWorkflow.BeginEdit()
    End Sub

    ''' <summary>
    ''' The Assign/Re-assign drop-down offers the users that userstoArea maps to the row's area.
    ''' </summary>
    Private Sub rgFileWorkflow_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        If e.Column.Name <> "AssignedUser" Then Return
        Dim editor = TryCast(e.ActiveEditor, RadDropDownListEditor)
        Dim area = TryCast(e.Row.DataBoundItem, Area)
        If editor Is Nothing OrElse area Is Nothing Then Return
        Dim element = DirectCast(editor.EditorElement, RadDropDownListEditorElement)
        element.DataSource = (From u In userstoArea.users Where u.lkpAreaID = area.lkpAreaID Select u.User).ToList()
        element.SelectedValue = area.AssignedUser
    End Sub

End Class
