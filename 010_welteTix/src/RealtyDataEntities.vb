' Defines serializable data shapes for two exchanges: a data-contract reply that carries an order
' outcome, and an XML-serialized realty lookup result. RealtyDataResult is the XML root. It holds
' a match code, an array of location records, assessment info, an array of transactions and a
' latest recording date, all as plain get/set properties with no validation or conversion.
' RealtyDataResultLocation is the element type of its Locations array. No call order is required;
' each instance only carries values between a serializer and its caller.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<DataContract()>
Public Class PaymentTrackingEmailOrderResponse
    ''' <summary>
    ''' A new response reports Success with an empty description and order ID until a caller
    ''' overwrites these defaults.
    ''' </summary>
    <DataMember()> Public Property Result As Result = Result.Success
    <DataMember()> Public Property errors As ValidationErrors = ValidationErrors.Success
    <DataMember()> Public Property ErrorDescription As String = String.Empty
    <DataMember()> Public Property orderID As String = String.Empty

End Class

''' <summary>
''' Serialized as an XML root element in no namespace. AnonymousType keeps it out of generated
''' schemas as a named type, and DesignerCategory makes Visual Studio open the file as code.
''' </summary>
<Serializable(), System.ComponentModel.DesignerCategory("code"), XmlType(AnonymousType:=True), XmlRoot(Namespace:="", IsNullable:=False)> _
Public Class RealtyDataResult

    ''' <summary>
    ''' String fields start as String.Empty, so XmlSerializer writes empty elements instead of
    ''' omitting them. The arrays and AssessmentInfo start as Nothing, which the serializer omits,
    ''' so readers must check for Nothing before iterating.
    ''' </summary>
    Private _MatchCode As String = String.Empty
    Private _Locations() As RealtyDataResultLocation = Nothing
    Private _AssessmentInfo As RealtyDataResultAssessmentInfo
    Private _Transactions() As RealtyDataResultTransaction = Nothing
    Private _LatestRecordingDate As String = String.Empty

    Public Property MatchCode() As String
        Get
            Return _MatchCode
        End Get
        Set(ByVal value As String)
            _MatchCode = value
        End Set
    End Property

    ''' <summary>
    ''' Written as a Locations wrapper element holding one Location element per entry; with
    ''' IsNullable false, Nothing entries are skipped rather than written as nil elements.
    ''' </summary>
    <XmlArrayItem("Location", IsNullable:=False)> _
    Public Property Locations() As RealtyDataResultLocation()
        Get
            Return _Locations
        End Get
        Set(ByVal value As RealtyDataResultLocation())
            _Locations = value
        End Set
    End Property

    Public Property AssessmentInfo() As RealtyDataResultAssessmentInfo
        Get
            Return _AssessmentInfo
        End Get
        Set(ByVal value As RealtyDataResultAssessmentInfo)
            _AssessmentInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Follows the same wrapper rule as Locations: a Transactions element holding one Transaction
    ''' element per entry, with Nothing entries skipped.
    ''' </summary>
    <XmlArrayItem("Transaction", IsNullable:=False)> _
    Public Property Transactions() As RealtyDataResultTransaction()
        Get
            Return _Transactions
        End Get
        Set(ByVal value As RealtyDataResultTransaction())
            _Transactions = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as raw text with no parsing or format check, so any date comparison has to parse it
    ''' first.
    ''' </summary>
    Public Property LatestRecordingDate() As String
        Get
            Return _LatestRecordingDate
        End Get
        Set(ByVal value As String)
            _LatestRecordingDate = value
        End Set
    End Property


End Class

''' <summary>
''' Has no XmlRoot of its own and appears as the Location items inside RealtyDataResult.Locations.
''' </summary>
<Serializable(), System.ComponentModel.DesignerCategory("code"), XmlType(AnonymousType:=True)> _
Public Class RealtyDataResultLocation
    ''' <summary>
    ''' All fields default to String.Empty, so an unset value serializes as an empty element rather
    ''' than disappearing.
    ''' </summary>
    Private _FIPS As String = String.Empty
    Private _APN As String = String.Empty
    Private _OwnerName As String = String.Empty
    Private _UnitType As String = String.Empty
    Private _UnitNumber As String = String.Empty
    Private _Address As String = String.Empty
    Private _City As String = String.Empty
    Private _State As String = String.Empty
    Private _Zip As String = String.Empty
    ''' <summary>
    ''' Stored separately from Zip and never combined with it here.
    ''' </summary>
    Private _Zip4 As String = String.Empty

    <DataMember()> Public Property FIPS() As String
        Get
            Return _FIPS
        End Get
        Set(ByVal value As String)
            _FIPS = value
        End Set
    End Property

    <DataMember()> Public Property APN() As String
        Get
            Return _APN
        End Get
        Set(ByVal value As String)
            _APN = value
        End Set
    End Property

    <DataMember()> Public Property OwnerName() As String
        Get
            Return _OwnerName
        End Get
        Set(ByVal value As String)
            _OwnerName = value
        End Set
    End Property

    <DataMember()> Public Property UnitType() As String
        Get
            Return _UnitType
        End Get
        Set(ByVal value As String)
            _UnitType = value
        End Set
    End Property

    <DataMember()> Public Property UnitNumber() As String
        Get
            Return _UnitNumber
        End Get
        Set(ByVal value As String)
            _UnitNumber = value
        End Set
    End Property

    <DataMember()> Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
        End Set
    End Property

    <DataMember()> Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property

    <DataMember()> Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal value As String)
            _State = value
        End Set
    End Property

    <DataMember()> Public Property Zip() As String
        Get
            Return _Zip
        End Get
        Set(ByVal value As String)
            _Zip = value
        End Set
    End Property

    <DataMember()> Public Property Zip4() As String
        Get
            Return _Zip4
        End Get
        Set(ByVal value As String)
            _Zip4 = value
        End Set
    End Property


End Class
