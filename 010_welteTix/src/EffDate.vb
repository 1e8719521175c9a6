''' <summary>
''' Holds deadline dates, escrow flags and a success flag as plain properties; its own code neither
''' sets nor checks them.
''' </summary>
Public Class EffDate
    Public Property specialEffDate As DateTime
    Public Property escrowApplicable As Boolean
    Public Property escrowDeadlineDate As DateTime
    Public Property secondescrowApplicable As Boolean
    Public Property secondescrowDeadlineDate As DateTime
    Public Property loanCommitmentDeadline As DateTime
    Public Property InspectionDeadline As DateTime


    Public Property success As Boolean

End Class
