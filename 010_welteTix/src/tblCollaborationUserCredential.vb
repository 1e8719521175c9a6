' Data contract for one stored collaboration credential: its IDs, the owning user, the
' collaboration login, an API key and audit fields.
Imports System.Runtime.Serialization

<DataContract()>
Public Class tblCollaborationUserCredential
    <DataMember()> Public Property CollabCredentialsID As Int32 = 0
    <DataMember()> Public Property CollaborationAgentID As Int32 = 0
    <DataMember()> Public Property UserID As String = String.Empty
    <DataMember()> Public Property CollabUserName As String = String.Empty
    <DataMember()> Public Property CollabPassword As String = String.Empty
    <DataMember()> Public Property APIKey As String = String.Empty
    ''' <summary>
    ''' Created and modified dates travel as strings, so their format is whatever the producer
    ''' writes.
    ''' </summary>
    <DataMember()> Public Property CreatedDate As String = String.Empty
    <DataMember()> Public Property CreatedBy As String = String.Empty
    <DataMember()> Public Property ModifiedDate As String = String.Empty
    <DataMember()> Public Property ModifiedBy As String = String.Empty
End Class
