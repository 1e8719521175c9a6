' Extends Response with a notification email, a list of JALROVIOProductType entries and a keyed
' property type dictionary.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOProductPropTypeResponse
    Inherits Response
    <DataMember>
    Public Property notificationEmailAddress As String = String.Empty
    <DataMember>
    Public Property productTypes As List(Of JALROVIOProductType)
    <DataMember>
    Public Property propTypes As Dictionary(Of String, String)
End Class
