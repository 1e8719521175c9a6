' Declares a data-contract message with a file number, email ID and integer client ID.
Imports System.Runtime.Serialization

<DataContract()>
Public Class TitleWaveGetValidValuesRequest
    <DataMember()>
    Public Property FileNo As String = Nothing
    <DataMember()>
    Public Property EmailID As String = Nothing
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, not a null.
    ''' </summary>
    <DataMember()>
    Public Property ClientID As Integer = Nothing
End Class
