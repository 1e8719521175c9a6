' Data-contract classes that hold dropdown contents. JacketAgentFormDropdowns bundles lists of
' forms, policy rates and policy types with a splitFormSelection flag, while County and
' Propertytype stand on their own. Form, Policyrate and Policytype each carry a policyTypeCode
' string, the one value all three lists have in common. County and Propertytype both carry an
' rceCode field. None of the classes holds logic; they are only filled or read through the
' DataContract serializer.
Imports System.Runtime.Serialization

<DataContract()> Public Class JacketAgentFormDropdowns
    <DataMember()> Public Property forms As List(Of Form)
    <DataMember()> Public Property policyRates As List(Of Policyrate)
    <DataMember()> Public Property policyTypes As List(Of Policytype)
    ''' <summary>
    ''' Only members marked DataMember take part in serialization, so a property added to any of
    ''' these classes needs the attribute to travel with the rest.
    ''' </summary>
    <DataMember()> Public Property splitFormSelection As Boolean

End Class

<DataContract()> Public Class Form
    <DataMember()> Public Property formCode As String
    <DataMember()> Public Property formName As String
    <DataMember()> Public Property policyTypeCode As String
    <DataMember()> Public Property ratePolicyCode As String
End Class

<DataContract()> Public Class Policyrate
    <DataMember()> Public Property description As String
    <DataMember()> Public Property policyTypeCode As String
    <DataMember()> Public Property rateCode As String
End Class

<DataContract()> Public Class Policytype
    <DataMember()> Public Property description As String
    <DataMember()> Public Property policyTypeCode As String
End Class
''' <summary>
''' If useRiskRate is absent from the incoming data, deserialization leaves it at its Boolean
''' default of False.
''' </summary>
<DataContract()> Public Class County
    <DataMember()> Public Property countyCode As String
    <DataMember()> Public Property countyName As String
    <DataMember()> Public Property rceCode As String
    <DataMember()> Public Property state As String
    <DataMember()> Public Property useRiskRate As Boolean
End Class
<DataContract()> Public Class Propertytype
    <DataMember()> Public Property description As String
    <DataMember()> Public Property rceCode As String
    <DataMember()> Public Property status As String
    <DataMember()> Public Property type As String
End Class
