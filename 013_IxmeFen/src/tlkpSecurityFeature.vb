' Serializable lookup record for one security feature, with an optional link to a parent feature.
Imports System.Runtime.Serialization

<DataContract()>
Public Class tlkpSecurityFeature
    <DataMember()>
    Public Property ID As Integer
    <DataMember()>
    Public Property FeatureName As String
    <DataMember()>
    Public Property FeatureID As Integer
    ''' <summary>
    ''' Nothing when the feature carries no parent ID.
    ''' </summary>
    <DataMember()>
    Public Property ParentFeatureID As Nullable(Of Integer)
End Class
