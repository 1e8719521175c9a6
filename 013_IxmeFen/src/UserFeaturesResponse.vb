' Serializable response pairing a user's security feature string with node feature records, status
' flags and the user, on the Response base.
Imports System.Runtime.Serialization

<DataContract()> Public Class UserFeaturesResponse
    Inherits Response

    ''' <summary>
    ''' Not serialized; recomputed from userSecurityFeature on each read, so "AB" gives {"A"c,
    ''' "B"c}, and Nothing throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property userSecurityFeatureChars() As Char()
        Get
            Return userSecurityFeature.ToCharArray()
        End Get
    End Property

    <DataMember()>
    Public Property userSecurityFeature As String
    <DataMember()>
    Public Property NodeSecurityFeatures As List(Of tlkpSecurityFeature)
    <DataMember()>
    Public Property Banks As List(Of String)
    <DataMember()>
    Public Property NoOfUsers As Integer
    <DataMember()>
    Public Property UserGroup As String
    <DataMember()>
    Public Property UserDisabled As Boolean
    <DataMember()>
    Public Property UserLocked As Boolean
    <DataMember()>
    Public Property user As User
End Class
