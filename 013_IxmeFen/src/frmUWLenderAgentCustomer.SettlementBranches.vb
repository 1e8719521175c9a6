''' <summary>
''' The part of frmUWLenderAgentCustomer that Load calls.
''' </summary>
Partial Friend Class frmUWLenderAgentCustomer

    ''' <summary>
    ''' Fills the settlement agent choice with the company's other branches (the sub branches of a
    ''' company with personalities); the file keeps the chosen name in PREVFILENO.
    ''' </summary>
    Private Sub LoadSSPs()
        cboSettlementBranches.Items.Clear()
        If branchesAll Is Nothing OrElse branchesAll.Branches Is Nothing Then Return
        For Each br As dalreZa.Branches.Branch In branchesAll.Branches
            If ccBranch Is Nothing OrElse Not String.Equals(br.name, ccBranch.name, StringComparison.OrdinalIgnoreCase) Then
                cboSettlementBranches.Items.Add(br.name)
            End If
        Next
    End Sub
End Class
