' Defines data types for a request record, a policy entry, and a response that carries approvers,
' user information and several lookup lists. Except for tbluwRequest, every class here is a data
' contract, so only members marked DataMember take part in serialization. AgentNetTypeData is the
' shared shape for the endorsement, policy type and document type lists, and UWRPolicyType also
' uses it for its endorsements.
Imports System.Data.SqlClient
Public Class tbluwRequest

    Public Property ID As Integer
    Public Property ClientID As Integer
    Public Property ccMasterID As Long
    Public Property RequestID As String
    Public Property RequestName As String
    Public Property CreatedBy As String
    Public Property CreatedDateTime As Date
    Public Property RequestStatus As String
    Public Property RequestContent As String

End Class

<Runtime.Serialization.DataContract()> _
Public Class UWRPolicy
    <Runtime.Serialization.DataMember()> _
    Public Property nameofInsured As String
    <Runtime.Serialization.DataMember()> _
    Public Property policyType As String
    <Runtime.Serialization.DataMember()> _
    Public Property policyTypeOther As String
    <Runtime.Serialization.DataMember()> _
    Public Property policyAmount As Decimal
    <Runtime.Serialization.DataMember()> _
    Public Property estateInterest As Integer
    <Runtime.Serialization.DataMember()> _
    Public Property estateInterestOther As String
    <Runtime.Serialization.DataMember()> _
    Public Property exceptions As String

End Class
<Runtime.Serialization.DataContract()> _
Public Class UWBTransResponse
    Inherits Response

    <Runtime.Serialization.DataMember()>
    Public Property approvers As List(Of UWBApprover)
    <Runtime.Serialization.DataMember()>
    Public Property endorsements As List(Of AgentNetTypeData)

    <Runtime.Serialization.DataMember()>
    Public Property policyTypes As List(Of AgentNetTypeData)
    <Runtime.Serialization.DataMember()>
    Public Property documentTypes As List(Of AgentNetTypeData)
    <Runtime.Serialization.DataMember()>
    Public Property userInfo As AspNetUser
    ''' <summary>
    ''' Has no DataMember attribute, so data-contract serialization leaves it out and it is never
    ''' sent with the response.
    ''' </summary>
    Public Property loaded As Boolean

End Class
<Runtime.Serialization.DataContract()>
Public Class UWBApprover
    <Runtime.Serialization.DataMember()>
    Public Property UserId As Integer
    <Runtime.Serialization.DataMember()>
    Public Property FullName As String
    <Runtime.Serialization.DataMember()>
    Public Property UserTypeCdId As Integer
    <Runtime.Serialization.DataMember()>
    Public Property Groups As String
    <Runtime.Serialization.DataMember()>
    Public Property GroupIds As String
End Class

<Runtime.Serialization.DataContract()>
Public Class AgentNetTypeData
    ''' <summary>
    ''' Every member, TypeId included, is a string, so IDs are compared and stored as text.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property TypeId As String
    <Runtime.Serialization.DataMember()>
    Public Property TypeCode As String
    <Runtime.Serialization.DataMember()>
    Public Property ClientTypeId As String
    <Runtime.Serialization.DataMember()>
    Public Property Description As String
End Class
