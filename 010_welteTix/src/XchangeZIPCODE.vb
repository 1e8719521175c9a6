' Defines a request carrying one ZIP code string and the ZIPCODE record that describes a ZIP's
' city, state, county and code fields.
Imports System.Runtime.Serialization


<DataContract>
Public Class ZipCodeRequest
    <DataMember>
    Public Property ZipCode As String = String.Empty
End Class
<DataContract>
Public Class ZIPCODE
    <DataMember>
    Public ZipCodesID As Integer = Nothing
    <DataMember>
    Public CITY As String = String.Empty
    <DataMember>
    Public STATE As String = String.Empty
    <DataMember>
    Public ZIP As String = String.Empty
    <DataMember>
    Public COUNTY As String = String.Empty
    <DataMember>
    Public STATEFIP As String = String.Empty
    <DataMember>
    Public COUNTYFIP As String = String.Empty
    <DataMember>
    Public STCNTYFIP As String = String.Empty
    <DataMember>
    Public STATEABBR As String = String.Empty
End Class
