''' <summary>
''' Result of a jacket request: a success flag, error text and an array of PolicyJacketReport.
''' </summary>
Public Class GetPolicyJacketResponse
    Public success As Boolean
    Public errorMessage As String
    Public policyJackets() As PolicyJacketReport
End Class
