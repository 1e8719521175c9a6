''' <summary>
''' Field-only data classes for a survey order: EPRSurveyRequest holds the order, closing and
''' association-contact details, and EPRSubmitSurveyOrderResponse holds the outcome with an error
''' description, a credentials flag and the order ID.
''' </summary>
Public Class EPRSurveyRequest
    Public emailAddress As String
    Public CCMasterID As Long
    Public ClientID As Integer
    Public productid As Integer
    Public companyid As Integer
    Public closingDate As String
    Public rushOrder As Boolean
    Public comment As String
    Public needByDate As String
    'survey
    Public add_estoppel As Boolean
    Public add_survey As Boolean
    Public assoc_contact As String
    Public assoc_no As String
    Public assoc_contact_email As String
    Public assoc_contact_phone As String
    Public assoc_name As String
    Public optional_comment As String
    Public productName As String
End Class
Public Class EPRSubmitSurveyOrderResponse
    Public Result As Result
    Public errors As Errors
    Public ErrorDescription As String
    Public credentialsValid As Boolean
    Public OrderID As String
End Class
