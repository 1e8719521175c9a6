' Defines serializable data contracts for a response that carries a list of bank account entries,
' each with its own fields and a display name built from them.
Imports System.Runtime.Serialization

<DataContract()>
Public Class BanksOptionsResponse
    Inherits Response

    <DataMember()>
    Public Property banks As List(Of Banks)
End Class
<DataContract()>
Public Class Banks
    <DataMember()>
    Public customerNumber As String

    <DataMember()>
    Public Property bankAccountId As String

    <DataMember()>
    Public Property bankAccountLastFour As String

    <DataMember()>
    Public Property bankAccountType As String

    <DataMember()>
    Public Property bankName As String

    <DataMember()>
    Public Property DisplayName As String
        Get
            ' Joins four fields with hyphens, e.g. bankName "First", type "Checking", id "12",
            ' last four "3456" gives "First-Checking-12-3456"; the empty private setter discards
            ' any assigned value.
            Return $"{bankName}-{bankAccountType}-{bankAccountId}-{bankAccountLastFour}"
        End Get
        Private Set(value As String)
        End Set
    End Property

End Class
