''' <summary>
''' Public fields for a policy jacket request: requester and client ids, transaction, property and
''' lender types, policy values as strings, a simultaneity flag and the chosen endorsements.
''' </summary>
Public Class GetPolicyJacketRequest
    Public emailAddress As String
    Public ClientID As Integer
    Public CCMasterID As Long
    Public transactionTypeID As String
    Public propertyTypeID As String
    Public lenderTypeID As String
    Public ownersPolicyValue As String
    Public loanPolicyValue As String
    Public isSimultaneous As Boolean
    Public endorsementList As List(Of EndorsementModel)
End Class
