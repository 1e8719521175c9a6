' Data-contract record holding a string payload with its type, an ID, a date and an active flag.
Imports System.Runtime.Serialization

<DataContract()>
Public Class XMLData
    Public Sub New()
    End Sub


    <DataMember>
    Public Property TitlePartnerResponseID As Long
    <DataMember>
    Public Property rdate As Date
    <DataMember>
    Public Property Active As Boolean
    <DataMember>
    Public Property data As String
    <DataMember>
    Public Property type As String
End Class
