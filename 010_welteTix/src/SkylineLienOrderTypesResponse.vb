' Reply listing the available lien order types, each an integer code with a name, together with
' success and error text. Like the other replies, its serialized names follow the field and
' property names exactly.
Imports System.Runtime.Serialization

<DataContract()>
Public Class SkylineLienOrderTypesResponse
    <DataMember()>
    Public success As Boolean

    <DataMember()>
    Public errorDescription As String

    <DataMember()>
    Public orderTypes As List(Of SkylineLienOrderTypes)

End Class

''' <summary>
''' Mirrors SkylineLienOrderServiceOrderType without the services list. The two are not related by
''' inheritance, so a change to one does not carry over to the other.
''' </summary>
<DataContract()>
Public Class SkylineLienOrderTypes
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   order_type
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property order_type As Integer

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Description of UI type
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property name As String

End Class
