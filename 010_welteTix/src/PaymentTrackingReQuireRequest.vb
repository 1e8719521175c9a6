' Serializable request that carries user credentials, a file number, integer IDs, an XML string, a
' court GUID as text and an email.
Imports System.Runtime.Serialization

<DataContract()>
Public Class PaymentTrackingReQuireRequest

    <DataMember>
    Public Property reQuireUserId As String
    <DataMember>
    Public Property reQuirePassword As String
    <DataMember>
    Public Property fileNumber As String
    <DataMember>
    Public Property ccmasterid As Integer
    <DataMember>
    Public Property clientID As Integer
    <DataMember>
    Public Property reQuireTelteNexXML As String
    ''' <summary>
    ''' The court GUID travels as a String here, while CourtInformationObject holds CourtGUID as a
    ''' Guid.
    ''' </summary>
    <DataMember>
    Public Property courtGuid As String
    <DataMember>
    Public Property userEmail As String

End Class
