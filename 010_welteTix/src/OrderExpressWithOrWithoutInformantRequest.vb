' Request data contract pairing the acting user's ID and a client number with an agent's contact
' and postal details, plus the same external-agent flag and closing-software code that AspNetUser
' holds.
Imports System.Runtime.Serialization

<DataContract()>
Public Class OrderExpressWithOrWithoutInformantRequest
    <DataMember()>
    Public Property currentUserID As String = String.Empty

    <DataMember()>
    Public Property FileClientID As Integer = 0

    <DataMember()>
    Public Property agentEmailAddress As String = String.Empty

    <DataMember()>
    Public Property agentCity As String = String.Empty

    <DataMember()>
    Public Property agentContact As String = String.Empty

    <DataMember()>
    Public Property agentPhone As String = String.Empty
    <DataMember()>
    Public Property agentState As String = String.Empty

    <DataMember()>
    Public Property agentZip As String = String.Empty

    <DataMember()>
    Public Property agentStreet As String = String.Empty

    <DataMember()>
    Public Property agentName As String = String.Empty
    <DataMember()>
    Public Property companyName As String = String.Empty
    ''' <summary>
    ''' This field and ClosingSoftware are non-nullable here, unlike their Nullable counterparts in
    ''' AspNetUser, so a missing value cannot be represented.
    ''' </summary>
    <DataMember()>
    Public Property ExternalTitleAgent As Boolean = False
    <DataMember()>
    Public Property ClosingSoftware As Integer = 0

End Class
