' Data shapes for a back title search and for fetching one chosen result as a file. The request
' classes carry no DataContract attribute, while each response class derives from Response and
' marks its members with DataMember. A search answer holds two separate result lists, one of
' BackTitle and one of BackTitleTRD. The retrieve request repeats identifying fields from both
' result types.
Imports System.Runtime.Serialization

#Region "BackTitle Request"
Public Class BackTitleRequest
    Public Property firmID As String
    Public Property officeID As String
    Public Property UWCode As String
    Public Property fileNo As String
    Public Property ccMasterID As Long
    Public Property ClientID As Integer
    Public Property emailAddress As String

    Public Property streetName As String
    Public Property APN As String
    Public Property section As String
    Public Property lastName As String
    Public Property district As String
    Public Property streetNum As String
    Public Property platBook As String
    Public Property platpage As String
    Public Property city As String
    Public Property briefLegal As String
    Public Property condoSubdiv As String
    Public Property fileNum As String
    Public Property zipCode As String
    Public Property policyNumber As String
    Public Property unitLot As String
    ''' <summary>
    ''' Nullable, so either end of the policy date range can be left as Nothing.
    ''' </summary>
    Public Property policyDateFrom As Date?
    Public Property policyDateTo As Date?
    Public Property block As String
    Public Property county As String
End Class
#End Region

#Region "BackTitle DataContract"

''' <summary>
''' With DataContract serialization only members marked DataMember are written, so a new property
''' here needs the attribute to reach the client.
''' </summary>
<DataContract()> Public Class BackTitleResponse
    Inherits Response
    'Back Title
    <DataMember()> Property backTitles As List(Of BackTitle)


    'Back Title TRD
    <DataMember()> Property backTitleTRDs As List(Of BackTitleTRD)
End Class

<DataContract()> Public Class BackTitle
    <DataMember()> Property ID As String
    <DataMember()> Property LoanNumber As String
    <DataMember()> Property OwnerNumber As String
    <DataMember()> Property Owners As String
    <DataMember()> Property Address As String
    <DataMember()> Property UnitLot As String
    <DataMember()> Property CondoSub As String
    ''' <summary>
    ''' Brackets are needed because Date is a Visual Basic keyword. The value stays a String, so no
    ''' date parsing or formatting happens in this class.
    ''' </summary>
    <DataMember()> Property [Date] As String
End Class

<DataContract()> Public Class BackTitleTRD
    <DataMember()> Property ID As String
    <DataMember()> Property Type As String
    <DataMember()> Property FastOrderNo As String
    <DataMember()> Property OrderDate As String
    <DataMember()> Property Address As String
    <DataMember()> Property County As String
End Class
#End Region

#Region "Retrieve Backtitle"
Public Class RetrieveBTRequest
    Public Property officeID As String
    Public Property firmID As String
    Public Property uwCode As String
    Public Property ClientID As Integer
    Public Property emailID As String
    Public Property fileNo As String
    Public Property ccmasterID As Long

    ''' <summary>
    ''' OwnerNumber, LoanNumber and Date match BackTitle members, and FastOrderNo matches a
    ''' BackTitleTRD member, so values from either kind of result fit here.
    ''' </summary>
    Public Property backTitleID As String
    Public Property isTRD As Boolean
    Public Property saveBackTItle As Boolean

    Public Property OwnerNumber As String
    Public Property LoanNumber As String
    Public Property [Date] As String
    Public Property FastOrderNo As String
End Class

<DataContract()>
Public Class RetrieveBTResponse
    Inherits Response

    ''' <summary>
    ''' These are public fields, not properties, and DataMember serializes fields too. The file
    ''' contents travel as base64 text together with fileName.
    ''' </summary>
    <DataMember>
    Public base64File As String

    <DataMember>
    Public fileName As String
End Class

#End Region
