''' <summary>
''' Holds a person's name, email, client name and postal address as a data contract, so a
''' DataContractSerializer writes each DataMember field on top of what Resp provides.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute()>
Public Class UserClientInfo
    Inherits Resp
    <System.Runtime.Serialization.DataMemberAttribute()> Public FirstName As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public LastName As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public MiddleName As String
    ''' <summary>
    ''' With no Name given, the serialized element takes the field name as written, so it appears as
    ''' "email" in lowercase, unlike the other members.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> Public email As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public ClientName As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public Street As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public City As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public State As String
    <System.Runtime.Serialization.DataMemberAttribute()> Public Zip As String

    ''' <summary>
    ''' Leaves every field Nothing until a caller sets it; fields absent from incoming data also
    ''' stay Nothing.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
