' Serializable request carrying a product's code and name with the caller's emailID and a numeric
' ClientID. The strings default to empty and ClientID defaults to zero.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIODisclaimerRequest

    <DataMember()>
    Public Property productIDCode As String = String.Empty

    <DataMember()>
    Public Property productName As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty

    <DataMember()>
    Public Property ClientID As Integer = 0

End Class
