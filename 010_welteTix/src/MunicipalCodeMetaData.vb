' Defines a serializable municipal code name, and a response built on the Response base type that
' wraps a list of those names.
Imports System.Runtime.Serialization
Imports DomainObjectModels.GeneralDomainObjectModels

<DataContract>
Public Class MunicipalCodeMetaData
    <DataMember>
    Public Property Name As String

End Class

<DataContract()>
Public Class MunicipalCodeMetaDataResponse
    Inherits Response

    <DataMember>
    Public Property lMunicipalCodeList As List(Of MunicipalCodeMetaData)

End Class
