' Extends Response with disclaimer text, a checkbox flag and that checkbox's text. The inherited
' success, ErrorMessage and orderId also serialize.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIODisclaimerResponse
    Inherits Response

    <DataMember()>
    Public Property disclaimer As String = String.Empty

    <DataMember()>
    Public Property disclaimerCheckbox As Boolean = False

    <DataMember()>
    Public Property disclaimercheckboxText As String = String.Empty

End Class
