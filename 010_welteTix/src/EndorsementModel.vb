''' <summary>
''' Plain endorsement description with id, form name, name and code text. Its flags say whether it
''' applies to owner or loan policies and which extra inputs it needs.
''' </summary>
Public Class EndorsementModel
    Public Property Id As String
    Public Property FormName As String
    Public Property Name As String
    Public Property Code As String
    Public Property CanApplyToOwner As Boolean
    Public Property CanApplyToLoan As Boolean
    Public Property RequiresFacePolicyAmount As Boolean
    Public Property RequiresNumberOfCoInsurers As Boolean
End Class
