' Sends a userId and password pair, the same fields JALROVIOGetCredsResponse returns, along with
' the caller's emailID.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIOSaveCredsRequest

    <DataMember()>
    Public Property userId As String = String.Empty

    <DataMember()>
    Public Property password As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty

End Class
