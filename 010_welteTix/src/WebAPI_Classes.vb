' Defines the data-transfer shapes for a web API dealing with agents, jackets and CPL forms. Types
' marked DataContract send only their DataMember members through data-contract serialization, so
' unmarked computed properties stay local to the client. The Response-derived classes add their
' result payloads to whatever the base Response carries. CreateCPLRequest is the one outgoing
' request shape; the rest describe incoming data.
Imports System.Runtime.Serialization

<DataContract()>
Public Class FidelityAgentInfo

    <DataMember>
    Public Property agentAccountType As String

    <DataMember>
    Public Property agentNumber As String

    <DataMember>
    Public Property agentStatus As String

    <DataMember>
    Public Property dbaName As String

    <DataMember>
    Public Property contractDocumentType As String

    <DataMember>
    Public Property nameforDocumentselIndex As Integer

    <DataMember>
    Public Property customerBusinessName As String

    <DataMember>
    Public Property customerNumber As String

    <DataMember>
    Public Property customerStatus As String

    <DataMember>
    Public Property isDbaName As Boolean

    <DataMember>
    Public Property location As String

    <DataMember>
    Public Property locationAddress1 As String

    <DataMember>
    Public Property locationAddress2 As String

    <DataMember>
    Public Property locationCity As String

    <DataMember>
    Public Property locationFaxNumber As String

    <DataMember>
    Public Property locationNumber As String

    <DataMember>
    Public Property locationPhoneNumber As String

    <DataMember>
    Public Property locationStateCode As String

    <DataMember>
    Public Property locationZipCode As String

    <DataMember>
    Public Property rollUpUnderwriterBusinessName As String

    <DataMember>
    Public Property rollUpUnderwriterCode As String

    <DataMember>
    Public Property state As String

    <DataMember>
    Public Property stateCode As String

    <DataMember>
    Public Property underwriter As String

    <DataMember>
    Public Property underwriterCode As String

    <DataMember>
    Public Property underwriterNumber As String

    <DataMember>
    Public Property customerTypeCode As String

    ''' <summary>
    ''' Not a DataMember, so it is computed on the client and never serialized. It joins three
    ''' fields with single spaces, and VB's &amp; operator treats Nothing as empty. For example,
    ''' agentNumber "A1", customerBusinessName Nothing and underwriter "UW" give "A1  UW", with two
    ''' spaces.
    ''' </summary>
    Public ReadOnly Property Display As String
        Get
            Display = agentNumber & " " & customerBusinessName & " " & underwriter
        End Get
    End Property

End Class

<DataContract()>
Public Class JacketAgent

    ''' <summary>
    ''' This is a DataMember, so the joined text is written out when the object is serialized. The
    ''' private setter does nothing, so any Display value read back on deserialization is dropped.
    ''' The getter always rebuilds it from agentNumber, customer, location and underwriter.
    ''' </summary>
    <DataMember>
    Public Property Display As String
        Get
            Return agentNumber & " " & customer & " " & location & " " & underwriter
        End Get
        Private Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' Unlike locationId, this has no DataMember, so it is not part of the serialized contract.
    ''' </summary>
    Public Property customerId As Integer

    <DataMember>
    Public Property customer As String

    <DataMember>
    Public Property locationId As Integer

    <DataMember>
    Public Property location As String

    <DataMember>
    Public Property address1 As String

    <DataMember>
    Public Property address2 As String

    <DataMember>
    Public Property cityStateZip As String

    <DataMember>
    Public Property underwriterCode As String

    <DataMember>
    Public Property underwriter As String

    <DataMember>
    Public Property autoReports As Boolean

    <DataMember>
    Public Property agentNumber As String

    <DataMember>
    Public Property contractName As String

    <DataMember>
    Public Property useDba As Boolean

    <DataMember>
    Public Property flatRemit As Boolean

    ''' <summary>
    ''' Typed as Object, so its runtime type is whatever the code or serializer that fills it
    ''' supplies; callers must check the type before using it as a number.
    ''' </summary>
    <DataMember>
    Public Property liabilityLimitAmount As Object

End Class

<DataContract()>
Public Class LenderClause

    <DataMember>
    Public Property Clause As String

    <DataMember>
    Public Property ShortName As String

End Class

<DataContract()>
Public Class FormField

    <DataMember>
    Public Property DefaultValue As String

    <DataMember>
    Public Property IsRequired As Boolean

    <DataMember>
    Public Property MergeFieldName As String

    <DataMember>
    Public Property WorksheetLabel As String

    <DataMember>
    Public Property FieldType As FieldDataType

    ''' <summary>
    ''' Read-only and not serialized. It gives a markup snippet for a red asterisk when IsRequired
    ''' is True, and an empty string otherwise, so it can be appended to a label without a further
    ''' check.
    ''' </summary>
    Public ReadOnly Property requiredstr As String
        Get
            If IsRequired Then
                Return "<html><size=14><color=Red>*</html>"
            Else
                Return ""
            End If
        End Get
    End Property

End Class

''' <summary>
''' Adds CPL form data to the base Response: the field definitions, the last submitted values and
''' the lender clauses as name/value pairs, plus an HTML string.
''' </summary>
Public Class CPLFormFieldsResponse
    Inherits Response

    <DataMember>
    Public Property DBAsIndicator As Boolean

    <DataMember>
    Public Property legalNameIndicator As Boolean

    <DataMember>
    Public Property LastSubmittedFormFields As List(Of NameValue)

    <DataMember>
    Public Property lenderClauses As List(Of NameValue)

    <DataMember>
    Public Property formFields As List(Of FormField)

    <DataMember>
    Public Property HtmlString As String

End Class

''' <summary>
''' Carries no DataContract or DataMember attributes, so whichever serializer sends it handles every
''' public property by its default rules. This includes jwtToken and userToken, which travel in the
''' same body as the form fields.
''' </summary>
Public Class CreateCPLRequest
    Public Property CLUP As String
    Public Property ApprovedAttorneyCLUP As String
    Public Property CPLType As String
    Public Property propertyState As String
    Public Property DBAsIndicator As Boolean
    Public Property SecondaryInsuredCLUP As String
    Public Property fileno As String
    Public Property underwriterShortName As String
    Public Property RecipientTypes As String
    Public Property emailAddress As String
    Public Property LegalNameIndicator As Boolean
    Public Property formFields As List(Of NameValue)
    Public Property jwtToken As String
    Public Property userToken As String
    Public Property ClientID As Integer
    Public Property ccMasterID As Long

End Class

<DataContract()>
Public Class GetJacketAgentsResponse
    Inherits Response

    ''' <summary>
    ''' A public field rather than a property; DataMember applies to fields as well, so it is still
    ''' serialized.
    ''' </summary>
    <DataMember>
    Public agents As List(Of JacketAgent)
End Class

''' <summary>
''' Groups the county, policy-type and property-type choices returned for a jacket agent and
''' underwriter, on top of the base Response.
''' </summary>
<DataContract()>
Public Class JacketAgentUnderwriterOptions
    Inherits Response

    <DataMember>
    Public Property counties As List(Of County)

    <DataMember>
    Public Property policyTypes As List(Of Policytype)

    <DataMember>
    Public Property propertyTypes As List(Of Propertytype)

End Class
