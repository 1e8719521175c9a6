' Carries a client number plus a person's email address, first name, last name and password. Each
' is a string that starts empty, so none is Nothing when unset.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class SettlementAgentRequest

    <DataMember()>
    Public Property clientNo As String = String.Empty

    <DataMember()>
    Public Property emailAddress As String = String.Empty

    <DataMember()>
    Public Property firstName As String = String.Empty

    <DataMember()>
    Public Property lastName As String = String.Empty

    <DataMember()>
    Public Property password As String = String.Empty


End Class
