' Defines two data contracts. OldRepublicBringDownRequest gathers an order id, product type, file
' number, comments, closing and update-request dates, email and client id. WFGAuthenticateReturn
' holds a result code, a result message, an authentication token, and a wfg user id and password.
' Each value sits in a private backing field behind a property marked DataMember, so the
' properties are what gets serialized, under their exact names and casing. No member checks or
' converts its input.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class OldRepublicBringDownRequest
    Private _OrderId As String
    <DataMember()>
    Public Property OrderId() As String
        Get
            Return _OrderId
        End Get
        Set(value As String)
            _OrderId = value
        End Set
    End Property

    Private _ProductType As String
    <DataMember()>
    Public Property ProductType() As String
        Get
            Return _ProductType
        End Get
        Set(value As String)
            _ProductType = value
        End Set
    End Property

    ''' <summary>
    ''' The serialized member name follows the property as written, such as lowercase fileNo,
    ''' comments and closingDate. Renaming any of these properties therefore changes the contract's
    ''' wire names.
    ''' </summary>
    Private _fileNo As String
    <DataMember()>
    Public Property fileNo() As String
        Get
            Return _fileNo
        End Get
        Set(value As String)
            _fileNo = value
        End Set
    End Property

    Private _comments As String
    <DataMember()>
    Public Property comments() As String
        Get
            Return _comments
        End Get
        Set(value As String)
            _comments = value
        End Set
    End Property


    ''' <summary>
    ''' DateTime is a value type, so an unset closing or update-request date is DateTime.MinValue
    ''' rather than Nothing, and it is serialized as that value.
    ''' </summary>
    Private _closingDate As DateTime
    <DataMember()>
    Public Property closingDate() As DateTime
        Get
            Return _closingDate
        End Get
        Set(value As DateTime)
            _closingDate = value
        End Set
    End Property

    Private _updateRequestDate As DateTime
    <DataMember()>
    Public Property updateRequestDate() As DateTime
        Get
            Return _updateRequestDate
        End Get
        Set(value As DateTime)
            _updateRequestDate = value
        End Set
    End Property


    Private _emailID As String
    <DataMember()>
    Public Property emailID() As String
        Get
            Return _emailID
        End Get
        Set(value As String)
            _emailID = value
        End Set
    End Property

    ''' <summary>
    ''' ClientID likewise defaults to 0 when it is never set.
    ''' </summary>
    Private _ClientID As Int32
    <DataMember()>
    Public Property ClientID() As Int32
        Get
            Return _ClientID
        End Get
        Set(value As Int32)
            _ClientID = value
        End Set
    End Property


End Class

''' <summary>
''' Carries an authentication result back to the caller. ResultCode and ResultMessage are plain
''' strings, and no code here checks them against any set of values.
''' </summary>
<DataContract()> _
Public Class WFGAuthenticateReturn
    Private _ResultCode As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property ResultCode() As String
        Get
            Return _ResultCode
        End Get
        Set(value As String)
            _ResultCode = value
        End Set
    End Property

    Private _ResultMessage As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property ResultMessage() As String
        Get
            Return _ResultMessage
        End Get
        Set(value As String)
            _ResultMessage = value
        End Set
    End Property

    Private _AuthenticationToken As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property AuthenticationToken() As String
        Get
            Return _AuthenticationToken
        End Get
        Set(value As String)
            _AuthenticationToken = value
        End Set
    End Property

    Private _wfguserid As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property wfguserid() As String
        Get
            Return _wfguserid
        End Get
        Set(value As String)
            _wfguserid = value
        End Set
    End Property
    Private _wfguserpassword As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property wfguserpassword() As String
        Get
            Return _wfguserpassword
        End Get
        Set(value As String)
            _wfguserpassword = value
        End Set
    End Property
End Class
