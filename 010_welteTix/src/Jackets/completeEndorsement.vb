' Holds an endorsement as a data-contract object with Decimal amounts and converts it into the
' Endorsement type used inside a create-jacket Policy. Each of the three conversion functions
' copies the code and the AddtlLiability field list. They differ only in which amounts fill
' grossPremium and netPremium. Description, state, rceCode, underwriterCode, the two flags and
' defaultValue are not carried into the result.
Imports System.Runtime.Serialization

Namespace Jackets
<DataContract> _
Public Class completeEndorsement
    Private _additionalLiability As Boolean
    Private _description As String
    Private _endorsementCode As String
    Private _flatFee As Decimal
    Private _flatFeeApplicable As Boolean
    Private _rceCode As String
    Private _state As String
    Private _underwriterCode As String
    Private _value As Decimal
    Private _netFee As Decimal
    Private _defaultValue As Decimal
    ''' <summary>
    ''' Nothing until assigned; the conversions then pass Nothing on as the endorsement's fields.
    ''' </summary>
    Private _AddtlLiability As List(Of Field)

    <DataMember> _
    Public Property additionalLiability() As Boolean
        Get
            Return _additionalLiability
        End Get
        Set(value As Boolean)
            _additionalLiability = value
        End Set
    End Property
    <DataMember> _
    Public Property description() As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = value
        End Set
    End Property
    <DataMember> _
    Public Property endorsementCode() As String
        Get
            Return _endorsementCode
        End Get
        Set(value As String)
            _endorsementCode = value
        End Set
    End Property
    <DataMember> _
    Public Property flatFee() As Decimal
        Get
            Return _flatFee
        End Get
        Set(value As Decimal)
            _flatFee = value
        End Set
    End Property
    <DataMember> _
    Public Property flatFeeApplicable() As Boolean
        Get
            Return _flatFeeApplicable
        End Get
        Set(value As Boolean)
            _flatFeeApplicable = value
        End Set
    End Property
    <DataMember> _
    Public Property rceCode() As String
        Get
            Return _rceCode
        End Get
        Set(value As String)
            _rceCode = value
        End Set
    End Property
    <DataMember> _
    Public Property state() As String
        Get
            Return _state
        End Get
        Set(value As String)
            _state = value
        End Set
    End Property
    <DataMember> _
    Public Property underwriterCode() As String
        Get
            Return _underwriterCode
        End Get
        Set(value As String)
            _underwriterCode = value
        End Set
    End Property
    <DataMember> _
    Public Property value() As Decimal
        Get
            Return _value
        End Get
        Set(value As Decimal)
            ' Inside this setter the parameter named value shadows the property of the same name,
            ' so this stores the incoming argument.
            _value = value
        End Set
    End Property
    <DataMember> _
    Public Property netFee() As Decimal
        Get
            Return _netFee
        End Get
        Set(value As Decimal)
            _netFee = value
        End Set
    End Property
    <DataMember> _
    Public Property defaultValue() As Decimal
        Get
            Return _defaultValue
        End Get
        Set(value As Decimal)
            _defaultValue = value
        End Set
    End Property
    <DataMember> _
    Public Property AddtlLiability() As List(Of Field)
        Get
            Return _AddtlLiability
        End Get
        Set(value As List(Of Field))
            _AddtlLiability = value
        End Set
    End Property

    ''' <summary>
    ''' Uses value as the gross premium and leaves netPremium and calculatedPremium at 0. For
    ''' example, value 150 gives gross 150 and net 0. The Decimal converts to Double implicitly.
    ''' </summary>
    Public Function setAsEndorsement() As Endorsement
        Dim thisEndorsement As New Endorsement
        thisEndorsement.code = endorsementCode
        thisEndorsement.grossPremium = value
        ' Assigns the same list reference, so later edits to either object's field list show in
        ' the other.
        thisEndorsement.fields = AddtlLiability
        Return thisEndorsement
    End Function

    ''' <summary>
    ''' Same as setAsEndorsement but takes flatFee as gross. flatFeeApplicable is not checked here,
    ''' so the caller picks this method. With flatFee 25 and value 150, gross is 25.
    ''' </summary>
    Public Function setAsFlatEndorsement() As Endorsement
        Dim thisEndorsement As New Endorsement
        thisEndorsement.code = endorsementCode
        thisEndorsement.grossPremium = flatFee
        thisEndorsement.fields = AddtlLiability
        Return thisEndorsement
    End Function

    ''' <summary>
    ''' Fills both premiums: value 150 and netFee 120 give gross 150 and net 120. This is the only
    ''' conversion that sets netPremium.
    ''' </summary>
    Public Function setAsFlatRemitEndorsement() As Endorsement
        Dim thisEndorsement As New Endorsement
        thisEndorsement.code = endorsementCode
        thisEndorsement.grossPremium = value
        thisEndorsement.netPremium = netFee
        thisEndorsement.fields = AddtlLiability
        Return thisEndorsement
    End Function
End Class
End Namespace
