' Reply to a void request: error flag and description, a response string, and jacket details
' saying whether a policy jacket applies, its kind and its number.
Imports System.Runtime.Serialization

<DataContract()> Public Class InvestorsVoidProductResponse
    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property voidResponseString As String

    <DataMember> Public Property isPolicyJacket As Boolean
    <DataMember> Public Property LenderOrOwnerJacket As String
    <DataMember> Public Property JacketNumber As String


End Class
