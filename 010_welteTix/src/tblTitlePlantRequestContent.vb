' Serializable record that ties content to a request ID. It holds a type, content text, an update
' flag, a creation time, the adder and a status string.
Imports System.Runtime.Serialization

<DataContract()>
Public Class tblTitlePlantRequestContent

    <DataMember>
    Public Property TitlePlantRequestContentID As Long
    <DataMember>
    Public Property TitlePlantRequestID As Long
    <DataMember>
    Public Property RequestType As String
    <DataMember>
    Public Property RequestContent As String
    ''' <summary>
    ''' When omitted from the payload, this flag deserializes as False.
    ''' </summary>
    <DataMember>
    Public Property UpdateInCC As Boolean
    <DataMember>
    Public Property CreatedDateTime As DateTime
    <DataMember>
    Public Property AddedBy As String
    ''' <summary>
    ''' The lowercase first letter is kept in the serialized member name.
    ''' </summary>
    <DataMember>
    Public Property inProgressSpecialStatus As String

End Class
