' Describes the valid choices for a TW bringdown. TWBringDownGetValidValues lists bringdown types,
' buyer names and ProductInstance entries, together with an alert email, a reference number,
' success and error fields, and a token. TWBringDownGetValidValuesResp wraps a list of these with
' a token of its own. ProductInstance flags, for each product id and name, whether a bringdown is
' already active and whether one may be requested. All three are data contracts whose properties
' or public fields carry DataMember, so those names form the serialized shape.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class TWBringDownGetValidValues
    Private _AlertEmail As String
    ''' <summary>
    ''' The list fields start as Nothing, not as empty lists. Code must assign a list before adding
    ''' to BringdownTypes, BuyerNames or BringdownProductInstances.
    ''' </summary>
    Private _BringdownTypes As List(Of String)
    Private _BuyerNames As List(Of String)
    Private _CustomerReferenceNumber As String
    Private _BringdownProductInstances As List(Of ProductInstance)
    ''' <summary>
    ''' CanRequestBringdown and IsSuccess default to False until set, so an instance that is never
    ''' filled in reads as unsuccessful and not requestable.
    ''' </summary>
    Private _CanRequestBringdown As Boolean
    Private _IsSuccess As Boolean
    Private _ErrorInfo As String
    Private _jwtToken As String

    <DataMember()>
    Public Property AlertEmail() As String
        Get
            Return _AlertEmail
        End Get
        Set(value As String)
            _AlertEmail = value
        End Set
    End Property

    <DataMember()>
    Public Property BringdownTypes() As List(Of String)
        Get
            Return _BringdownTypes
        End Get
        Set(value As List(Of String))
            _BringdownTypes = value
        End Set
    End Property

    <DataMember()>
    Public Property BuyerNames() As List(Of String)
        Get
            Return _BuyerNames
        End Get
        Set(value As List(Of String))
            _BuyerNames = value
        End Set
    End Property

    <DataMember()>
    Public Property CustomerReferenceNumber() As String
        Get
            Return _CustomerReferenceNumber
        End Get
        Set(value As String)
            _CustomerReferenceNumber = value
        End Set
    End Property

    <DataMember()>
    Public Property BringdownProductInstances() As List(Of ProductInstance)
        Get
            Return _BringdownProductInstances
        End Get
        Set(value As List(Of ProductInstance))
            _BringdownProductInstances = value
        End Set
    End Property

    <DataMember()>
    Public Property CanRequestBringdown() As Boolean
        Get
            Return _CanRequestBringdown
        End Get
        Set(value As Boolean)
            _CanRequestBringdown = value
        End Set
    End Property

    <DataMember()>
    Public Property IsSuccess() As Boolean
        Get
            Return _IsSuccess
        End Get
        Set(value As Boolean)
            _IsSuccess = value
        End Set
    End Property

    <DataMember()>
    Public Property ErrorInfo() As String
        Get
            Return _ErrorInfo
        End Get
        Set(value As String)
            _ErrorInfo = value
        End Set
    End Property

    <DataMember()>
    Public Property jwtToken() As String
        Get
            Return _jwtToken
        End Get
        Set(value As String)
            _jwtToken = value
        End Set
    End Property

End Class

<DataContract()> _
Public Class TWBringDownGetValidValuesResp
    Inherits Response

    ''' <summary>
    ''' Public fields marked DataMember are serialized just like properties. The response has a
    ''' jwtToken of its own beside the one each listed item carries, and nothing here keeps the two
    ''' equal.
    ''' </summary>
    <DataMember()> Public resp As List(Of TWBringDownGetValidValues)
    <DataMember()> Public jwtToken As String

End Class

''' <summary>
''' This CanRequestBringdown is separate from the one on TWBringDownGetValidValues. Nothing here
''' derives either one from the other or from ActiveBringdownExists.
''' </summary>
<DataContract()>
Public Class ProductInstance
    Private _ActiveBringdownExists As Boolean
    Private _CanRequestBringdown As Boolean
    Private _ID As String
    Private _Name As String

    <DataMember()>
    Public Property ActiveBringdownExists() As Boolean
        Get
            Return _ActiveBringdownExists
        End Get
        Set(value As Boolean)
            _ActiveBringdownExists = value
        End Set
    End Property

    <DataMember()>
    Public Property CanRequestBringdown() As Boolean
        Get
            Return _CanRequestBringdown
        End Get
        Set(value As Boolean)
            _CanRequestBringdown = value
        End Set
    End Property

    <DataMember()>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    <DataMember()>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
End Class
