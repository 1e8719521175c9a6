' Data contract that identifies a property state, a requesting email, and a client and master ID,
' plus order, firm, office and underwriter IDs.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOBusTransRequest
    <DataMember>
    Public Property propertyState As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty
    <DataMember>
    Public Property clientID As Integer = 0
    <DataMember>
    Public Property ccmasterid As Long = 0
    ''' <summary>
    ''' Unlike the fields above, these four ID strings have no initializer, so they stay Nothing
    ''' unless they are set.
    ''' </summary>
    <DataMember>
    Public Property orderID As String
    <DataMember>
    Public Property firmID As String
    <DataMember>
    Public Property officeID As String
    <DataMember>
    Public Property underwriterID As String
End Class
