''' <summary>
''' Carries one order submission: a token and caller identity, file, order and product choices,
''' county, rush flag, notes, company and underwriter, and a set of deadline dates.
''' </summary>
Public Class TWOrderSubmitRequest
    Public Property jwtToken As String
    Public Property emailID As String
    Public Property ClientNo As String
    Public Property ClientID As Short
    Public Property FileNo As String
    Public Property orderType As String
    Public Property ProductType As String
    Public Property CountyName As String
    Public Property rushOrder As Boolean
    Public Property Notes As String
    Public Property NeededBy As Date
    Public Property CompanyId As Integer
    Public Property UnderWriter As String
    Public Property specialEffDate As Date
    ''' <summary>
    ''' Date properties are value types, so each deadline defaults to Date.MinValue whether or not
    ''' its escrow flag is True.
    ''' </summary>
    Public Property escrowApplicable As Boolean
    Public Property escrowDeadlineDate As Date
    Public Property secondescrowApplicable As Boolean
    Public Property secondescrowDeadlineDate As Date
    Public Property loanCommitmentDeadline As Date
    Public Property InspectionDeadline As Date
End Class
