' Declares data contracts for a response that extends Response with a token, county names,
' underwriters as company ID and brand name pairs, order types each listing product type names, a
' string-to-string company map and a property county.
Imports System.Runtime.Serialization

<DataContract()>
Public Class GetValidValuesResponse
    Inherits Response

    <DataMember()>
    Public Property jwtToken As String
    <DataMember()>
    Public Property Counties As List(Of String)
    <DataMember()>
    Public Property UnderWriters As List(Of Underwriter)
    <DataMember()>
    Public Property OrderTypes As List(Of TWOrderType)
    <DataMember()>
    Public Property Companies As Dictionary(Of String, String)
    <DataMember()>
    Public Property PropertyCounty As String
End Class

<DataContract>
Public Class Underwriter
    <DataMember>
    Public Property CompanyID As Integer
    <DataMember>
    Public Property BrandName As String
End Class

<DataContract>
Public Class TWOrderType
    <DataMember>
    Public Property Name As String
    <DataMember>
    Public Property ProductTypes As List(Of String)
End Class
