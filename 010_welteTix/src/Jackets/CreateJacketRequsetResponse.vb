' Carries the result of creating a jacket: its id, a byte payload, the selected agent name and a
' per-policy summary.
Imports System.Runtime.Serialization
Namespace Jackets
<DataContract> _
Public Class CreateJacketRequsetResponse
    Inherits Response
    <DataMember> _
    Public content As Byte()
    <DataMember> _
    Public Property jacketId As String
    <DataMember> _
    Public Property policies As RequestPolicy()
    <DataMember> _
    Public Property selectAgentName As String

End Class

<DataContract> _
Public Class RequestPolicy
    <DataMember> _
    Public Property policyNumber As String
    <DataMember> _
    Public Property policyType As String
    <DataMember> _
    Public Property effectiveDate As String
    <DataMember> _
    Public Property calculatedPremium As Double
End Class
End Namespace
