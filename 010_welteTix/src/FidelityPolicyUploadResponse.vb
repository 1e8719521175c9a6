Imports System.Runtime.Serialization

''' <summary>
''' Fidelity Policy Web-Upload file status
''' </summary>
<DataContract>
Public Class FidelityPolicyUploadResponse
    Inherits Response


    ''' <summary>
    ''' Serialized under the name docs; renaming the property changes the data contract.
    ''' </summary>
    <DataMember>
    Public Property docs As List(Of NVPair)
End Class
