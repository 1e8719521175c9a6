' Data holders for extra contacts on a file. Each tblFileAdditionalContact carries a name, an
' email, two phone and extension pairs and an optional type. GetFileAdditionalContactsResponse
' bundles a contact list with the contact-type lookup list.
Imports dalreZa
Imports Newtonsoft.Json

Public Class tblFileAdditionalContact
    Public Property FileAdditionalContactID As Long
    Public Property ClientID As Integer
    Public Property ccMasterID As Long
    Public Property Name As String
    Public Property email As String
    Public Property Phone1 As String
    Public Property Extn1 As String
    Public Property Phone2 As String
    Public Property Extn2 As String
    ''' <summary>
    ''' Nullable, so a contact can have no type.
    ''' </summary>
    Public Property ContactType As Integer?
End Class


Public Class tlkpContactType
    Public Property ID As Integer
    Public Property ContactType As String

End Class

Public Class GetFileAdditionalContactsResponse
    Public contacts As List(Of tblFileAdditionalContact)
    Public contactTypes As List(Of tlkpContactType)
End Class
