' Holds one user account as a WCF data contract, combining login and security fields (password
' hash, security stamp, lockout, two-factor) with name, address, phone and company details. Every
' public property is a data member, so each one travels under its own property name. No Order is
' set, so the serializer writes the members alphabetically rather than in declaration order.
Imports System.Runtime.Serialization

''' <summary>
''' DataContractSerializer creates instances without running the constructor, so the initial values
''' below apply only to objects built in code; a deserialized user that lacks a member keeps
''' Nothing, False or 0 for it.
''' </summary>
<DataContract()>
Public Class AspNetUser

    <DataMember()>
    Public Property Id As String = String.Empty

    <DataMember()>
    Public Property FirsName As String = String.Empty

    <DataMember()>
    Public Property MiddleInitial As String = String.Empty

    <DataMember()>
    Public Property LastName As String = String.Empty

    <DataMember()>
    Public Property Active As Boolean = False

    <DataMember()>
    Public Property StreetAddress As String = String.Empty

    <DataMember()>
    Public Property City As String = String.Empty

    <DataMember()>
    Public Property State As String = String.Empty

    <DataMember()>
    Public Property PostalCode As String = String.Empty

    <DataMember()>
    Public Property extn As String = String.Empty

    <DataMember()>
    Public Property ChangePassword As Boolean = False

    <DataMember()>
    Public Property AuthToken As String = String.Empty

    ''' <summary>
    ''' With no initializer, an unset expiration is DateTime.MinValue rather than Nothing.
    ''' </summary>
    <DataMember()>
    Public Property AuthTokenExpiration As System.DateTime

    <DataMember()>
    Public Property Email As String = String.Empty

    <DataMember()>
    Public Property EmailConfirmed As Boolean = False

    <DataMember()>
    Public Property PasswordHash As String = String.Empty

    <DataMember()>
    Public Property SecurityStamp As String = String.Empty

    <DataMember()>
    Public Property PhoneNumber As String = String.Empty

    <DataMember()>
    Public Property PhoneNumberConfirmed As Boolean = False

    <DataMember()>
    Public Property TwoFactorEnabled As Boolean = False

    ''' <summary>
    ''' Nullable, so unlike AuthTokenExpiration it can be absent, and it starts as Nothing.
    ''' </summary>
    <DataMember()>
    Public Property LockoutEndDateUtc As Nullable(Of System.DateTime) = Nothing

    <DataMember()>
    Public Property LockoutEnabled As Boolean = False

    <DataMember()>
    Public Property AccessFailedCount As Integer = 0

    <DataMember()>
    Public Property UserName As String = String.Empty

    <DataMember()>
    Public Property TokenXML As String = String.Empty

    <DataMember()>
    Public Property CreatedBy As String = String.Empty

    <DataMember()>
    Public Property SecondaryPhoneNumber As String = String.Empty

    <DataMember()>
    Public Property SponsoredBy As String = String.Empty

    <DataMember()>
    Public Property IsUsingTouchOnPhone As Integer = 0

    <DataMember()>
    Public Property IsSettlementAgent As Integer = 0

    <DataMember()>
    Public Property HasUserLoggedInBefore As Boolean = False

    <DataMember()>
    Public Property AncillaryUserCompanyName As String = String.Empty
    ''' <summary>
    ''' Starts as False rather than Nothing, and becomes Nothing only when assigned so or when a
    ''' received message carries a nil value.
    ''' </summary>
    <DataMember()>
    Public Property ExternalTitleAgent As Nullable(Of Boolean) = False
    <DataMember()>
    Public Property ClosingSoftware As Nullable(Of Integer) = 0

End Class
