' Data contract for the outcome of a user validation, carrying the result, validation errors, a
' description text and security features, each serialized under its stated name.
Imports System.Runtime.Serialization
Imports welteTix

<DataContract()> _
Public Class UserValidationResponse
    <DataMember(Name:="Result")> _
    Public Property Result As Result

    <DataMember(Name:="errors")> _
    Public Property errors As ValidationError

    <DataMember(Name:="ErrorDescription")> _
    Public Property ErrorDescription As String

    <DataMember(Name:="securityFeatures")> _
    Public Property securityFeatures As UserFeaturesResponse

End Class
