' Serializable record of IDs, an XML string, an active flag, an order ID string, a creation time
' and a partner name.
Imports System.Runtime.Serialization

<DataContract()>
Public Class tblPayoffTrackingPartnerResponse
    <DataMember>
    Public Property id As Long
    <DataMember>
    Public Property CCMasterId As Long
    ''' <summary>
    ''' ClientId is 32-bit, while id and CCMasterId are 64-bit Long values.
    ''' </summary>
    <DataMember>
    Public Property ClientId As Int32
    <DataMember>
    Public Property PayoffAgentXML As String
    <DataMember>
    Public Property Active As Boolean
    <DataMember>
    Public Property OrderId As String
    <DataMember>
    Public Property CreatedDateTime As Date
    <DataMember>
    Public Property Partner As String

End Class
