' Defines two data contracts of the same shape, each with a Result, an errors object and an
' ErrorDescription string. CSCFipsResponse adds a FipsCode, and CSCPackageStatusResponse adds a
' packageStatus. Every value sits in a private field behind a DataMember property, so the property
' names, including lowercase errors and packageStatus, are the serialized member names.
Imports System
Imports System.Runtime.Serialization

<DataContract()> _
Public Class CSCFipsResponse

        Private _Result As Result
        <DataMember()> _
        Public Property Result() As Result
            Get
                Return _Result
            End Get
            Set(value As Result)
                _Result = value
            End Set
        End Property

        Private _errors As Errors
        <DataMember()> _
        Public Property errors As Errors
            Get
                Return _errors
            End Get
            Set(value As Errors)
                _errors = value
            End Set
        End Property

        Private _ErrorDescription As String
        <DataMember()> _
        Public Property ErrorDescription() As String
            Get
                Return _ErrorDescription
            End Get
            Set(value As String)
                _ErrorDescription = value
            End Set
        End Property

        ''' <summary>
        ''' FipsCode is held as a string exactly as assigned, and nothing here parses or validates
        ''' it.
        ''' </summary>
        Private _FipsCode As String
        <DataMember()> _
        Public Property FipsCode() As String
            Get
                Return _FipsCode
            End Get
            Set(value As String)
                _FipsCode = value
            End Set
        End Property
End Class

<DataContract()> _
Public Class CSCPackageStatusResponse

    Private _Result As Result
    <DataMember()> _
    Public Property Result() As Result
        Get
            Return _Result
        End Get
        Set(value As Result)
            _Result = value
        End Set
    End Property

    Private _errors As Errors
    <DataMember()> _
    Public Property errors As Errors
        Get
            Return _errors
        End Get
        Set(value As Errors)
            _errors = value
        End Set
    End Property

    Private _ErrorDescription As String
    <DataMember()> _
    Public Property ErrorDescription() As String
        Get
            Return _ErrorDescription
        End Get
        Set(value As String)
            _ErrorDescription = value
        End Set
    End Property

    ''' <summary>
    ''' packageStatus is a free-form string. No member here checks it against known statuses or
    ''' relates it to Result or errors.
    ''' </summary>
    Private _packageStatus As String
    <DataMember()> _
    Public Property packageStatus() As String
        Get
            Return _packageStatus
        End Get
        Set(value As String)
            _packageStatus = value
        End Set
    End Property

End Class
