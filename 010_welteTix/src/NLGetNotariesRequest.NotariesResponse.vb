' Defines the data for a list of notaries: each Notary holds an agency's address, contact fields
' and its na_id, and NLGetNotariesResponse adds that list to the members it inherits from
' Response.
Imports System.Runtime.Serialization
<DataContract>
Public Class Notary
    <DataMember>
    Public Property agency_address As String = String.Empty
    <DataMember>
    Public Property agency_address2 As String = String.Empty
    <DataMember>
    Public Property agency_city As String = String.Empty
    <DataMember>
    Public Property agency_email As String = String.Empty
    <DataMember>
    Public Property agency_name As String = String.Empty
    <DataMember>
    Public Property agency_phone As String = String.Empty
    <DataMember>
    Public Property agency_state As String = String.Empty
    <DataMember>
    Public Property agency_zip As String = String.Empty
    <DataMember>
    Public Property na_id As String = String.Empty
End Class
<DataContract>
Public Class NLGetNotariesResponse
    Inherits Response
    ''' <summary>
    ''' Defaults to Nothing, not an empty list, so readers must null-check before iterating.
    ''' </summary>
    <DataMember>
    Public Property notaries As List(Of Notary) = Nothing
End Class
