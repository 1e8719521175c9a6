' Adds a userId and password pair to the inherited Response fields, both defaulting to empty.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIOGetCredsResponse
    Inherits Response

    <DataMember()>
    Public Property userId As String = String.Empty

    <DataMember()>
    Public Property password As String = String.Empty

End Class
