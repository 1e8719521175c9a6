' Reply listing the available products, with a success flag kept apart from the error flag and
' description.
Imports System.Runtime.Serialization

<DataContract()> Public Class InvestorsProductsResponse
    <DataMember> Public Property success As Boolean
    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property lInvTitleGetproductsList As List(Of Availableproduct)
End Class
