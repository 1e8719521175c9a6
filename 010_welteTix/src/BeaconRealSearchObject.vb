' Defines data-contract types that a DataContract serializer maps to and from a nested document
' about an order search. The tree starts at BeaconRealSearchRoot: its data branch holds a client
' file number and a services group with two parallel entries, REalSearch and REalDocs. Each entry
' pairs a request and a response with a status and two timestamps. The meta branch carries id,
' environment, duration, datetime, request and uuid. BeaconRealSearchOrderResponse wraps a whole
' root together with error and order fields, and none of the classes contain logic beyond storing
' values.
Imports System.Runtime.Serialization

''' <summary>
''' Only the properties carry DataMember, so the private fields stay out of the document. The
''' serializer matches members by property name, so renaming a property changes the name expected in
''' the document.
''' </summary>
<DataContract()> Public Class BeaconRealSearchResponse
    Private boolSucceeded As Boolean
    Private intOrderID As Integer
    Private strClientOrderNum As String
    Private intOrderStatusId As Integer
    Private listErrors As List(Of Object)
    Private intStatus As Integer
    Private intDocPackageStatus As Integer
    Private strDocPackageStatusDescription As String
    Private strOrderStatusDescription As String
    Private listDocuments As List(Of Object)

    <DataMember()> Public Property succeeded As Boolean
        Get
            Return boolSucceeded
        End Get
        Set(value As Boolean)
            boolSucceeded = value
        End Set
    End Property

    ''' <summary>
    ''' Integer members such as orderId, orderStatusId, status and docPackageStatus stay 0 when the
    ''' document omits them, so a real 0 cannot be told apart from a missing value.
    ''' </summary>
    <DataMember()> Public Property orderId As Integer
        Get
            Return intOrderID
        End Get
        Set(value As Integer)
            intOrderID = value
        End Set
    End Property

    ''' <summary>
    ''' The member is serialized as clientOrderReference even though its backing field is named
    ''' strClientOrderNum, because only the property name reaches the document.
    ''' </summary>
    <DataMember()> Public Property clientOrderReference As String
        Get
            Return strClientOrderNum
        End Get
        Set(value As String)
            strClientOrderNum = value
        End Set
    End Property

    <DataMember()> Public Property orderStatusId As Integer
        Get
            Return intOrderStatusId
        End Get
        Set(value As Integer)
            intOrderStatusId = value
        End Set
    End Property

    ''' <summary>
    ''' errors and documents are typed only as List(Of Object), so nothing checks the shape of their
    ''' elements. Either list stays Nothing when the document omits it, so callers must test for
    ''' Nothing before iterating.
    ''' </summary>
    <DataMember()> Public Property errors As List(Of Object)
        Get
            Return listErrors
        End Get
        Set(value As List(Of Object))
            listErrors = value
        End Set
    End Property

    <DataMember()> Public Property status As Integer
        Get
            Return intStatus
        End Get
        Set(value As Integer)
            intStatus = value
        End Set
    End Property

    <DataMember()> Public Property docPackageStatus As Integer
        Get
            Return intDocPackageStatus
        End Get
        Set(value As Integer)
            intDocPackageStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Both description strings sit beside the numeric docPackageStatus and orderStatusId, but
    ''' nothing here keeps a text and its number consistent.
    ''' </summary>
    <DataMember()> Public Property docPackageStatusDescription As String
        Get
            Return strDocPackageStatusDescription
        End Get
        Set(value As String)
            strDocPackageStatusDescription = value
        End Set
    End Property
    <DataMember()> Public Property orderStatusDescription As String
        Get
            Return strOrderStatusDescription
        End Get
        Set(value As String)
            strOrderStatusDescription = value
        End Set
    End Property

    <DataMember()> Public Property documents As List(Of Object)
        Get
            Return listDocuments
        End Get
        Set(value As List(Of Object))
            listDocuments = value
        End Set
    End Property


End Class

''' <summary>
''' Pairs a BeaconRealSearchRequest with a BeaconRealSearchResponse, plus a Status string and the
''' RequestAt and ResponseAt timestamps. An unset DateTime holds DateTime.MinValue, so that value is
''' the only sign that a time was never filled in.
''' </summary>
<DataContract()> Public Class BeaconRealSearchREalSearch
    Private StrStatus As String
    Private dtRequestAt As DateTime
    Private objRequest As BeaconRealSearchRequest
    Private dtResponseAt As DateTime
    Private objResponse As BeaconRealSearchResponse

    <DataMember()> Public Property Status As String
        Get
            Return StrStatus
        End Get
        Set(value As String)
            StrStatus = value
        End Set
    End Property

    <DataMember()> Public Property RequestAt As DateTime
        Get
            Return dtRequestAt
        End Get
        Set(value As DateTime)
            dtRequestAt = value
        End Set
    End Property

    <DataMember()> Public Property Request As BeaconRealSearchRequest
        Get
            Return objRequest
        End Get
        Set(value As BeaconRealSearchRequest)
            objRequest = value
        End Set
    End Property

    <DataMember()> Public Property ResponseAt As DateTime
        Get
            Return dtResponseAt
        End Get
        Set(value As DateTime)
            dtResponseAt = value
        End Set
    End Property

    <DataMember()> Public Property Response As BeaconRealSearchResponse
        Get
            Return objResponse
        End Get
        Set(value As BeaconRealSearchResponse)
            objResponse = value
        End Set
    End Property

End Class

''' <summary>
''' Has the same members and member names as BeaconRealSearchREalSearch but is a separate type, so
''' one cannot be assigned to the other. A member added to one must be repeated in the other for the
''' two entries to keep the same shape.
''' </summary>
<DataContract()> Public Class BeaconRealSearchREalDocs
    Private StrStatus As String
    Private dtRequestAt As DateTime
    Private objRequest As BeaconRealSearchRequest
    Private dtResponseAt As DateTime
    Private objResponse As BeaconRealSearchResponse

    <DataMember()> Public Property Status As String
        Get
            Return StrStatus
        End Get
        Set(value As String)
            StrStatus = value
        End Set
    End Property

    <DataMember()> Public Property RequestAt As DateTime
        Get
            Return dtRequestAt
        End Get
        Set(value As DateTime)
            dtRequestAt = value
        End Set
    End Property

    <DataMember()> Public Property Request As BeaconRealSearchRequest
        Get
            Return objRequest
        End Get
        Set(value As BeaconRealSearchRequest)
            objRequest = value
        End Set
    End Property

    <DataMember()> Public Property ResponseAt As DateTime
        Get
            Return dtResponseAt
        End Get
        Set(value As DateTime)
            dtResponseAt = value
        End Set
    End Property

    <DataMember()> Public Property Response As BeaconRealSearchResponse
        Get
            Return objResponse
        End Get
        Set(value As BeaconRealSearchResponse)
            objResponse = value
        End Set
    End Property

End Class
''' <summary>
''' The two entries serialize under the exact casing REalSearch and REalDocs, and either stays
''' Nothing when the document leaves it out.
''' </summary>
<DataContract()> Public Class BeaconRealSearchServices
    Private objREalSearch As BeaconRealSearchREalSearch
    Private objREalDocs As BeaconRealSearchREalDocs

    <DataMember()> Public Property REalSearch As BeaconRealSearchREalSearch
        Get
            Return objREalSearch
        End Get
        Set(value As BeaconRealSearchREalSearch)
            objREalSearch = value
        End Set
    End Property

    <DataMember()> Public Property REalDocs As BeaconRealSearchREalDocs
        Get
            Return objREalDocs
        End Get
        Set(value As BeaconRealSearchREalDocs)
            objREalDocs = value
        End Set
    End Property


End Class

''' <summary>
''' Second level of the tree, under BeaconRealSearchRoot.data, holding the ClientFileNumber string
''' and the Services group.
''' </summary>
<DataContract()> Public Class BeaconRealSearchData
    Private StrClientFileNum As String
    Private objServices As BeaconRealSearchServices

    <DataMember()> Public Property ClientFileNumber As String
        Get
            Return StrClientFileNum
        End Get
        Set(value As String)
            StrClientFileNum = value
        End Set
    End Property

    <DataMember()> Public Property Services As BeaconRealSearchServices
        Get
            Return objServices
        End Get
        Set(value As BeaconRealSearchServices)
            objServices = value
        End Set
    End Property

End Class

''' <summary>
''' datetime is kept as a String and duration as a Double, so callers that need a DateTime must
''' parse datetime themselves. The request member here is plain text, unlike the Request objects
''' held by the REalSearch and REalDocs entries.
''' </summary>
<DataContract()> Public Class BeaconRealSearchMeta
    Private intID As Integer
    Private strEnvironment As String
    Private dblDuration As Double
    Private strDatetime As String
    Private strRequest As String
    Private strUuid As String

    <DataMember()> Public Property id As Integer
        Get
            Return intID
        End Get
        Set(value As Integer)
            intID = value
        End Set
    End Property

    <DataMember()> Public Property environment As String
        Get
            Return strEnvironment
        End Get
        Set(value As String)
            strEnvironment = value
        End Set
    End Property

    <DataMember()> Public Property duration As Double
        Get
            Return dblDuration
        End Get
        Set(value As Double)
            dblDuration = value
        End Set
    End Property

    <DataMember()> Public Property datetime As String
        Get
            Return strDatetime
        End Get
        Set(value As String)
            strDatetime = value
        End Set
    End Property

    <DataMember()> Public Property request As String
        Get
            Return strRequest
        End Get
        Set(value As String)
            strRequest = value
        End Set
    End Property

    <DataMember()> Public Property uuid As String
        Get
            Return strUuid
        End Get
        Set(value As String)
            strUuid = value
        End Set
    End Property

End Class

''' <summary>
''' Top of the tree; the lowercase names data and meta are what the serializer matches.
''' </summary>
<DataContract()> Public Class BeaconRealSearchRoot
    Private objData As BeaconRealSearchData
    Private objMeta As BeaconRealSearchMeta

    <DataMember()> Public Property data As BeaconRealSearchData
        Get
            Return objData
        End Get
        Set(value As BeaconRealSearchData)
            objData = value
        End Set
    End Property

    <DataMember()> Public Property meta As BeaconRealSearchMeta
        Get
            Return objMeta
        End Get
        Set(value As BeaconRealSearchMeta)
            objMeta = value
        End Set
    End Property

End Class

''' <summary>
''' Unlike the other classes, this one exposes public fields, which DataMember serializes directly.
''' Its orderID is a separate member from the orderId inside the response, and the two differ in
''' casing. Whether hasErrors, orderID and orderStatus agree with the values inside orderResponse
''' depends entirely on the code that fills them.
''' </summary>
<DataContract()> Public Class BeaconRealSearchOrderResponse
    <DataMember()> Public hasErrors As Boolean

    <DataMember()> Public errorDescription As String

    <DataMember()> Public orderResponse As BeaconRealSearchRoot

    <DataMember()> Public orderID As Integer

    <DataMember()> Public orderStatus As String

End Class
