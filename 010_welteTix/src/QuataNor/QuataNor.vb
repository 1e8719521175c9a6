' Defines plain data classes for messages sent to and from a web API. Each request class carries a
' Token plus the fields of one operation. The response classes hold either an authorization token
' or collections of records. None of the classes holds logic; they only fix each message's shape,
' so a name-based serializer such as the imported JavaScriptSerializer can map them property by
' property.
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography

Namespace QuataNor
#Region "Message Classes"

    ''' <summary>
    ''' The request is only a Token, so this call needs authorization and nothing else.
    ''' </summary>
    Public Class UWAccountsRequestAPIMessage
        Public Property Token As String
    End Class

    ''' <summary>
    ''' Two user ID and password pairs sit as plain strings beside the Token, so serializing this
    ''' message puts both into the payload.
    ''' </summary>
    Public Class UWAccountRequestAPIMessage
        Public Property Token As String
        Public Property UWID As String
        Public Property UserID As String
        Public Property UserPassword As String
        Public Property UserID2 As String
        Public Property UserPassword2 As String
        Public Property CompanyCode As String
        Public Property ID As String
    End Class

    Public Class UnderwritersRequestAPIMessage
        Public Property Token As String
    End Class

    Public Class AddSearchOrderRequestAPIMessage
        Public Property Token As String
        Public Property SearchID As String
        Public Property Vendor As String
        Public Property SearchType As String
        Public Property SearchSubType As String
        Public Property Remarks As String
        ''' <summary>
        ''' DueDate is a string, so its date format is set by whoever fills the message, not by the
        ''' type.
        ''' </summary>
        Public Property DueDate As String
        Public Property SearchValue As String
        Public Property ReturnCode As String
        Public Property Address As String
    End Class

    Public Class UpdateSearchOrderRequestAPIMessage
        Public Property Token As String
        Public Property SearchID As String
        Public Property CompletedDate As String
        Public Property CancelledDate As String
        Public Property Remarks As String
        Public Property ReturnCode As String
        Public Property SearchValue As String
        ''' <summary>
        ''' SearchBase64 carries file content as Base64 text, with SearchFileType and
        ''' SearchDescription describing it.
        ''' </summary>
        Public Property SearchBase64 As String
        Public Property SearchDescription As String
        Public Property SearchFileType As String
        Public Property Address As String
    End Class

    Public Class UpdatePortalOrderRequestAPIMessage
        Public Property Token As String
        Public Property QuoteID As String
        Public Property Processor As String
        Public Property Title As String
    End Class

    Public Class AuthorizationResponseAPIMessage
        Public Property TokenType As String
        Public Property Token As String
        ''' <summary>
        ''' Expiration is a Date, unlike the string dates in the requests, so the incoming value
        ''' must parse as a date to deserialize.
        ''' </summary>
        Public Property Expiration As Date
    End Class

    ''' <summary>
    ''' Serializable lets instances pass through .NET serializers that require the attribute, not
    ''' only JSON.
    ''' </summary>
    <Serializable>
    Public Class ApplicationResponseAPIMessage
        ''' <summary>
        ''' Property names keep their leading underscore, so name-based serialization uses keys such
        ''' as _Application.
        ''' </summary>
        Public Property _Application As Application
        Public Property _Loans As List(Of Loan)
        Public Property _Buyers As List(Of Buyer)
        Public Property _Sellers As List(Of Seller)
        Public Property _Others As List(Of OtherPartyName)
        Public Property _Notes As List(Of Note)
        Public Property _Searches As List(Of Search)
        Public Property _Charges As List(Of Charge)
        Public Property _Documents As List(Of Document)
        Public Property _Properties As List(Of [Property])
        Public Property _FileExceptions As List(Of ExceptionRequirements)
        Public Property _MasterExceptions As List(Of ExceptionRequirements)
        Public Property _MasterEndorsements As List(Of Endorsement)
        Public Property _UnderwriterOrders As List(Of UnderwriterOrder)
        Public Property _Credentials As List(Of Credential)
    End Class

    <Serializable>
    Public Class MessagesResponseAPIMessage
        Public Property _Messages As List(Of MessageRequestAPIMessage)
    End Class

    <Serializable>
    Public Class DocumentResponseAPIMessage
        ''' <summary>
        ''' Wraps a single Document rather than a list.
        ''' </summary>
        Public Property _Document As Document
    End Class

#End Region

End Namespace
