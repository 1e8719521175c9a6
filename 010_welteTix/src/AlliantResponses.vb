' Three response shapes extend Response; under DataContract serialization, only the fields marked
' DataMember are written or read.
Imports System.Runtime.Serialization

<DataContract>
Public Class ChangeCPLOfficeResponse
    Inherits Response

    ''' <summary>
    ''' DataContractSerializer writes a Dictionary field as a collection of key-value pairs.
    ''' </summary>
    <DataMember>
    Public cplTypes As Dictionary(Of String, String)

    <DataMember>
    Public lenderClause As String
End Class

<DataContract>
Public Class ChangeJacketOfficeResponse
    Inherits Response

    <DataMember>
    Public policyTypesList As Dictionary(Of String, String)

    <DataMember>
    Public signatoryList As Dictionary(Of String, String)

End Class

<DataContract>
Public Class AlliantOrderCPLResponse
    Inherits Response

    <DataMember>
    Public document As String

    ''' <summary>
    ''' Integer, so if it is absent from incoming data it stays zero.
    ''' </summary>
    <DataMember>
    Public Id As Integer

    <DataMember>
    Public PolicyNumber As String
End Class
