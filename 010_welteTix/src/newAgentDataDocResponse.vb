' Defines a reply that carries an error flag, error text and a list of void reasons.
Imports System.Runtime.Serialization

<DataContract()> Public Class newGarbeTixVoidReasonsResponse
    <DataMember()> Public hasErrors As Boolean

    <DataMember()> Public errorDescription As String

    <DataMember()> Public voidReasonData As List(Of VoidReasonDatum)

End Class

''' <summary>
''' Each entry pairs void_reason_id with its void_reason text. The id reads 0 when the document
''' omits it.
''' </summary>
<DataContract()> Public Class VoidReasonDatum
    Private _void_reason_id As Integer
    Private _void_reason As String

    <DataMember()> Public Property void_reason_id As Integer
        Get
            Return _void_reason_id
        End Get
        Set(value As Integer)
            _void_reason_id = value
        End Set
    End Property

    <DataMember()> Public Property void_reason As String
        Get
            Return _void_reason
        End Get
        Set(value As String)
            _void_reason = value
        End Set
    End Property

End Class
