' Carries a court's Guid, integer ID and name as a serializable data contract.
Imports System.Runtime.Serialization

<DataContract()>
Public Class CourtInformationObject

    <DataMember>
    Public Property CourtGUID As Guid
    <DataMember>
    Public Property CourtID As Integer
    <DataMember>
    Public Property CourtName As String

End Class
