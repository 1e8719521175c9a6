' Request data contract carrying an email ID and an integer client ID.
Imports System.Runtime.Serialization

<DataContract()>
Public Class NLGetNotariesRequest

    <DataMember()>
    Public Property emailID As String = String.Empty

    <DataMember()>
    Public Property ClientID As Integer = 0

End Class
