' Serializable response that holds a result, a string-to-string map of order types, errors and an
' error description.
Imports System.Runtime.Serialization

<DataContract>
Public Class EntrustpropertyResearchTitleSearchOrderTypesResponse
    <DataMember()>
    Public Property Result As Result
    <DataMember()>
    Public Property OrderTypes As Dictionary(Of String, String)
    <DataMember()>
    Public Property errors() As Errors
    <DataMember()>
    Public Property ErrorDescription() As String

End Class
