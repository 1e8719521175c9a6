' Data contracts for the user list the service returns: GetUsersResponse adds a list of users to
' the shared Response fields, and each User holds one account's email, name parts, role and
' nullable last-login and last-update times.
Imports System.Runtime.Serialization

<DataContract>
Public Class GetUsersResponse
    Inherits Response

    <DataMember>
    Public users As List(Of User)
End Class

<DataContract>
Public Class User
    <DataMember>
    Public Property emailAddress As String

    <DataMember>
    Public Property Name As String

    <DataMember>
    Public Property FirstName As String

    <DataMember>
    Public Property LastName As String

    <DataMember>
    Public Property MiddleName As String

    <DataMember>
    Public Property Role As String

    <DataMember>
    Public Property LastLoginDate As System.Nullable(Of System.DateTime)

    <DataMember>
    Public Property LastUpdated As System.Nullable(Of System.DateTime)
End Class
