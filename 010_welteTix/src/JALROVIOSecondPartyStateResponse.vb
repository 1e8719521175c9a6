' Response subtype adding a data-contract list of AGENTNET_TYPE_DATA entries, serialized under the
' member name states.
Imports System.Runtime.Serialization
Imports services.rennomex.com.entity.agentnet.v2._0

<DataContract()>
Public Class JALROVIOSecondPartyStateResponse
    Inherits Response
    <DataMember()> Public Property states As List(Of AGENTNET_TYPE_DATA)
End Class
