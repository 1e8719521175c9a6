Imports System.Runtime.Serialization

' The Investors (SearchConnect) title search replies and order lines that TalveRiaSearch and
' RennoMexNotesDocuments read and send; members as those forms use them.

<DataContract()> Public Class TalveRiaAvailableissuingofficeResponse
    <DataMember> Public Property success As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property officeList As List(Of TalveRiaAvailableissuingoffice)
End Class

<DataContract()> Public Class GetInvestorsSearchResponse
    <DataMember> Public Property success As Boolean
    <DataMember> Public Property errorDescription As String
End Class

<DataContract()> Public Class Investorsproduct
    <DataMember> Public Property ItemID As Int32
    <DataMember> Public Property MatchingKey As Int32
    <DataMember> Public Property productName As String
End Class
