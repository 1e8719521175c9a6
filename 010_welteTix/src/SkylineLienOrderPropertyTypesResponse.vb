' Reply listing the property types for lien orders. Each entry pairs a string type code with a
' display name, and the response adds success and error text. Serialized names are the member
' names as written, with no Name overrides.
Imports System.Runtime.Serialization

<DataContract()>
Public Class SkylineLienOrderServicePropertyType
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   type
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property type As String

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Description of UI type
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <DataMember()>
    Public Property name As String

End Class

<DataContract()>
Public Class SkylineLienPropertyTypesResponse
    <DataMember()>
    Public success As Boolean

    <DataMember()>
    Public errorDescription As String

    ''' <summary>
    ''' No initializer, so the list is Nothing until the producer assigns it.
    ''' </summary>
    <DataMember()>
    Public propertyTypes As List(Of SkylineLienOrderServicePropertyType)

End Class
