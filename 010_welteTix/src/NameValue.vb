' Pairs a name string with a value string for data contract serialization. Only the two properties
' carry DataMember, so they form the serialized members and the backing fields do not. The
' two-argument constructor sets both values through the properties.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class NameValue
    Private _Name As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Private _Value As String
    <System.Runtime.Serialization.DataMember()> _
    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(value As String)
            _Value = value
        End Set
    End Property
    Public Sub New()
    End Sub
    Public Sub New(_name As String, _val As String)
        Name = _name
        Value = _val
    End Sub
End Class
