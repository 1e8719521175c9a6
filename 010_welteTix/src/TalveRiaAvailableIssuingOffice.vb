' Issuing office entry: an id, a display name, an array of privileges and a default coverage
' amount held as a Single.
Imports System.Runtime.Serialization

<DataContract()> Public Class TalveRiaAvailableissuingoffice
    <DataMember> Public Property id As String
    <DataMember> Public Property displayName As String
    <DataMember> Public Property privileges As Privilege()
    <DataMember> Public Property defaultCPLCoverageAmount As Single
End Class
