' Serializable uniqueness flag, plus an existing record's integer ID and its GUID held as a
' string.
Imports System.Runtime.Serialization

<DataContract()>
Public Class ValidateFileNumberUniquenessResponse

    <DataMember>
    Public Property IsFileNumberUnique As Boolean
    <DataMember>
    Public Property ExistingRecordDisbursementID As Integer
    <DataMember>
    Public Property ExistingRecordDisbursementGUID As String

End Class
