' Data contract that carries the state, transaction type, business segment, email, office and
' underwriter code selections, plus client and master IDs.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOProductPropTypeRequest
    <DataMember>
    Public Property propertyState As String = String.Empty
    <DataMember>
    Public Property transactionType As String = String.Empty
    <DataMember>
    Public Property businessSegment As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty
    <DataMember>
    Public Property officeID As String = String.Empty
    <DataMember>
    Public Property underWriterCode As String = String.Empty
    ''' <summary>
    ''' ClientID and ccMasterID have no initializer, so they default to zero.
    ''' </summary>
    <DataMember>
    Public Property ClientID As Integer
    <DataMember>
    Public Property ccMasterID As Long
End Class
