' Adds one string member, simplifileResponse, to the serialized contract inherited from Response.
Imports System.Runtime.Serialization
Imports SKCLNET

Namespace Models.Simplifile
    <DataContract()>
    Public Class SimplifileResponse
        Inherits Response
        <DataMember()>
        Public Property simplifileResponse As String
    End Class

End Namespace
