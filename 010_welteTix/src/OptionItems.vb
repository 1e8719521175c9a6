' Option entry for data-contract serialization; each of its five properties is marked DataMember,
' so all of them appear in serialized form.
Imports System.Runtime.Serialization

<DataContract()>
Public Class OptionItems
    <DataMember()>
    Public Property Id As Integer = 0
    <DataMember()>
    Public Property Name As String = String.Empty
    <DataMember()>
    Public Property Value As String = String.Empty
    <DataMember()>
    Public Property Selected As Boolean = False
    <DataMember()>
    Public Property RequiresLien As String = String.Empty
End Class
