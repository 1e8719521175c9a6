''' <summary>
''' Plain container of public fields for one lien order request. Dates are held as strings, and the
''' boolean flags mark rush handling and add-on estoppel or survey work alongside the association
''' contact details.
''' </summary>
Public Class EPRSkylineLienRequest
    Public emailAddress As String

    Public CCMasterID As Long

    Public ClientID As Integer

    Public productid As Integer

    Public companyid As Integer

    Public closingDate As String

    Public rushOrder As Boolean

    Public comment As String

    Public needByDate As String

    Public add_estoppel As Boolean

    Public add_survey As Boolean

    Public assoc_contact As String

    Public assoc_no As String

    Public assoc_contact_email As String

    Public assoc_contact_phone As String

    Public assoc_name As String

    Public optional_comment As String

    Public productName As String

    Public type_of_survey As String

    Public survey_needed_date As String

    Public title_insurance As String
End Class
