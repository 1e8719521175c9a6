' Data contract for a set of password rules, serialized by member name: a minimum length, flags
' for required character classes, and optional expiry and prior-password counts.
Imports System.Runtime.Serialization

<DataContract()>
Public Class tblPasswordRequirement
    <DataMember(Name:="ID")>
    Public Property ID As Integer
    <DataMember(Name:="PasswordMinLength")>
    Public Property PasswordMinLength As Integer
    ''' <summary>
    ''' Nullable, so this rule can be left as Nothing instead of a number; PriorPasswords works the
    ''' same way.
    ''' </summary>
    <DataMember(Name:="ExpiresEvery")>
    Public Property ExpiresEvery As Nullable(Of Integer)
    <DataMember(Name:="UpperCase")>
    Public Property UpperCase As Boolean
    <DataMember(Name:="LowerCase")>
    Public Property LowerCase As Boolean
    <DataMember(Name:="Numbers")>
    Public Property Numbers As Boolean
    <DataMember(Name:="SpecialChars")>
    Public Property SpecialChars As Boolean
    <DataMember(Name:="PriorPasswords")>
    Public Property PriorPasswords As Nullable(Of Integer)
    <DataMember(Name:="ClientID")>
    Public Property ClientID As Boolean
End Class
