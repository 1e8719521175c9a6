' Serializable description of one attachment, with identifier, numeric type and its name, creation
' time and a download address.
Imports System.Runtime.Serialization
<Runtime.Serialization.DataContract()> Public Class SKAttachment
    <Runtime.Serialization.DataMember()> Public Property attachment_id As Integer

    <Runtime.Serialization.DataMember()> Public Property type As Integer

    <Runtime.Serialization.DataMember()> Public Property type_name As String

    ''' <summary>
    ''' The creation time is kept as text, so callers must parse it themselves if they need a date.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property created_at As String

    <Runtime.Serialization.DataMember()> Public Property download_url As String
End Class
