' Declares data-contract classes for service responses: user token details, name-value pairs,
' jacket type lists and generated letters. Only members marked DataMember are serialized. With no
' Name given, each wire name is the property name, so renaming user_token, for example, changes
' the contract.
Imports System.Runtime.Serialization

Public Class FidelityModels


    Sub New()

    End Sub

End Class

<DataContract()> _
Public Class FidelityUserInfo
    Inherits Response

    Sub New()

    End Sub

    <DataMember()> Public Property user_token() As String
    <DataMember()> Public Property token_type() As String
    <DataMember()> Public Property approvedAttorneyAllowed() As Boolean
    <DataMember()> Public Property username() As String

End Class

<DataContract()> _
Public Class NVPair

    Sub New()

    End Sub

    <DataMember()> Public Property Name() As String
    <DataMember()> Public Property Value() As String
    <DataMember()> Public Property Type() As String

End Class

<DataContract()> _
Public Class CPLJacketTypes
    Inherits Response

    Sub New()

    End Sub

    <DataMember()> Public Property cplJacketTypes() As List(Of NVPair)

    <DataMember()> Public Property owner() As JacketAgentFormDropdowns
    <DataMember()> Public Property lender() As JacketAgentFormDropdowns

End Class

<DataContract()> _
Public Class CreateCPLResponse
    Inherits Response

    ''' <summary>
    ''' One response can return several letters, one CPLLetter each.
    ''' </summary>
    <DataMember()> Public Property cpl() As List(Of CPLLetter)

    Sub New()

    End Sub

End Class


<DataContract()> _
Public Class CPLLetter

    Sub New()

    End Sub

    ''' <summary>
    ''' Letter content travels as a raw byte array, identified by DocumentId and Name.
    ''' </summary>
    <DataMember()> Public Property content() As Byte()
    <DataMember()> Public Property DocumentId() As Integer
    <DataMember()> Public Property Name() As String
    <DataMember()> Public Property RecipientType() As RecipientType

End Class
