' Data sent to place a lien order: requester email, master and client ids, dates, an extra email,
' property type, instructions, the chosen service keys, the order type with its text, and a rush
' flag.
Imports System.Runtime.Serialization

<DataContract()>
Public Class SkylineLienOrderRequest
    <DataMember>
    Public emailAddress As String

    <DataMember>
    Public CCMasterID As Long

    <DataMember>
    Public ClientID As Integer

    ''' <summary>
    ''' Dates are plain strings, and nothing here checks their format.
    ''' </summary>
    <DataMember>
    Public needByDate As String

    <DataMember>
    Public additionalEmail As String

    <DataMember>
    Public propertyType As String

    <DataMember>
    Public specialInstructions As String

    <DataMember>
    Public closingDate As String

    <DataMember>
    Public serviceKeysList As List(Of String)

    <DataMember>
    Public orderType As Integer

    <DataMember>
    Public orderTypeText As String

    <DataMember>
    Public isRush As Boolean
End Class
