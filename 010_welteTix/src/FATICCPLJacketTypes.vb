' Data-contract types for jacket listings: FATICCPLJacketTypes extends Response with a list of
' jacketType, each bundling codes with AGENTNET field, endorsement and name-value data.
Imports System.Runtime.Serialization
Imports services.rennomex.com.entity.agentnet.v2._0

<DataContract()>
Public Class jacketType
    <DataMember()> Public Property Description As String
    <DataMember()> Public Property TypeId As String
    <DataMember()> Public Property TypeCode As String
    ''' <summary>
    ''' DataMember without a Name keeps the property name, so these members serialize in lower case.
    ''' </summary>
    <DataMember()> Public Property fields As List(Of AGENTNET_PRODUCT_SERVICE_FIELD)
    <DataMember()> Public Property endorsements As List(Of AGENTNET_JACKET_ENDORSEMENT)
    <DataMember()> Public Property nameValues As AGENTNET_NAME_VALUES
End Class

<DataContract()>
Public Class FATICCPLJacketTypes : Inherits Response
    <DataMember()> Public Property types As List(Of jacketType)
End Class
