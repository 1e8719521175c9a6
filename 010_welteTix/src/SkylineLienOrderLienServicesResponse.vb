' Shapes the reply to a lien-order service lookup. A response carries success, error text and one
' order type, and that order type lists the services available for it by key and name. The
' lower-case, underscored property names become the serialized member names unchanged, so they
' must match the exchanged data as spelled.
Imports System.Runtime.Serialization

<DataContract()>
Public Class SkylineLienOrderServiceAvailableService
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   service_key
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property service_key As String

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Description of UI type
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property name As String

End Class

''' <summary>
''' Has the same order_type and name members as SkylineLienOrderTypes, plus a nested list of
''' services. The two classes are separate and share no base type.
''' </summary>
<DataContract()>
Public Class SkylineLienOrderServiceOrderType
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

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   List of available services
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property available_services As List(Of SkylineLienOrderServiceAvailableService)

End Class

''' <summary>
''' Success and error text are public fields, not properties. DataMember works on fields too, so
''' they serialize the same way.
''' </summary>
<DataContract()>
Public Class SkylineLienOrderLienServiceResponse
    <DataMember()>
    Public success As Boolean

    <DataMember()>
    Public errorDescription As String

    ''' <summary>
    ''' Holds a single order type rather than a list. It has no initializer, so it is Nothing until
    ''' assigned.
    ''' </summary>
    <DataMember()>
    Public SkylineLienOrderServiceOrderType As SkylineLienOrderServiceOrderType

End Class
