' Data contracts serialize a list of ID and description pairs, plus an email notification string,
' inside a Response subclass.
Imports System.Runtime.Serialization
Imports System.Web.Script.Serialization

<DataContract()>
Public Class updateType

    <DataMember()>
    Public Property ID As String

    <DataMember()>
    Public Property Description As String

End Class

<DataContract()>
Public Class UpdateTypes
    Inherits Response

    ''' <summary>
    ''' Serialized under the member name types.
    ''' </summary>
    <DataMember()>
    Public Property types As List(Of updateType)

    <DataMember()>
    Public Property emailNotification As String

End Class
