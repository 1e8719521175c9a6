Imports System.Runtime.Serialization
Imports Newtonsoft.Json

''' <summary>
''' Base for the JALROVIO responses; success starts False until a result sets it.
''' </summary>
<DataContract()>
Public Class Response

    <DataMember()>
    Public Property success As Boolean = False

    <DataMember()>
    Public Property ErrorMessage As String = String.Empty

    <DataMember()>
    Public Property orderId As String = String.Empty


End Class
