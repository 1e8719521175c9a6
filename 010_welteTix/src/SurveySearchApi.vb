' Data shapes for a survey search order: a serializable response carrying option lookups as
' string-to-string dictionaries, and an order request carrying credentials, file and client
' numbers, survey choices, dates, agent contact, document references and flags. Certification and
' hard-copy entries are separate classes held in the request's lists.
Imports System.Runtime.Serialization
Imports System.Security.Cryptography
Imports Newtonsoft.Json

''' <summary>
''' Under data contract serialization only members marked DataMember are written, so a new property
''' here needs the attribute to be sent.
''' </summary>
<DataContract>
Public Class PropLogixSurveyReq
    Inherits Response

    <DataMember>
    Public Property surveyType As Dictionary(Of String, String)

    <DataMember>
    Public Property surveyPurpose As Dictionary(Of String, String)

    <DataMember>
    Public Property elevationCert As Dictionary(Of String, String)

    <DataMember>
    Public Property mortgageType As Dictionary(Of String, String)

    <DataMember>
    Public Property certifiedparty As Dictionary(Of String, String)

End Class

''' <summary>
''' Plain public fields with no DataContract, so Json.NET reads and writes every public field by
''' default.
''' </summary>
Public Class SurveySearchOrderRequest
    Public EmailID As String
    Public Password As String
    Public FileNo As String
    Public ClientNo As String
    Public surveyType As Integer
    Public otherSurveyType As String
    Public surveyPurpose As Integer
    Public mortgageType As Dictionary(Of String, String)
    Public otherMortgagetype As String
    Public RequestsElevationCertificate As Integer
    Public SurveyCertifications As List(Of IntegrationSurveyCertification)
    Public SurveyHardcopyRequests As List(Of IntegrationSurveyHardCopyRequest)
    Public AccessInformation As String

    ''' <summary>
    ''' Date is a value type, so an unset date holds Date.MinValue rather than Nothing.
    ''' </summary>
    Public startAfter As Date
    Public NEedBy As Date
    Public AgentName As String
    Public AgentEmail As String
    Public AgentPhone As String

    Public TitleCommitmentFileName As String
    Public ScheduleBExceptionsFileName As String
    Public TableAFIleName As String
    Public TitleCommitmentReview As Boolean
    ''' <summary>
    ''' Left Nothing until assigned, so callers must create the list before adding to it.
    ''' </summary>
    Public documentIds As List(Of Long)

    Public isRushBorder As Boolean
    Public isRefinance As Boolean
    Public isShortSale As Boolean
    Public Notes As String
    Public OrderTypeDescription As String

End Class

''' <summary>
''' One entry of the request's SurveyCertifications list.
''' </summary>
Public Class IntegrationSurveyCertification
    Public Property CertifiedPartyType As Integer
    Public Property CertifiedParty As String
    Public Property EmailAddress As String
    Public Property SendNotifications As Boolean
End Class
''' <summary>
''' One entry of the request's SurveyHardcopyRequests list.
''' </summary>
Public Class IntegrationSurveyHardCopyRequest
    Public Property AddresseeName As String
    Public Property MailingAddress As String
    Public Property NumberOfCopies As Integer
    Public Property Email As String
End Class
